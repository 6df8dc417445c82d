' Opens the first FTDI USB device, shows the device count, serial number and description in
' TextBox1 to TextBox3, then resets the device and clears its buffers. It then runs a slow K-line
' wake-up chosen by the text of Form2.ComboBox1. Each wake-up sets a baud rate and toggles the
' transmit line with break on/off calls held 200 ms apiece to send a fixed bit pattern. It then
' waits, polls for one reply byte and hands over to read_line_obd2, and in several branches to an
' identification reader such as read_trame_id or read_trame_id_7A3150. FT_Handle, FT_Status,
' ticking and rxbyte are declared outside the method, so the open device and the poll state stay
' visible to the rest of Form4 after the call. A failure before the branches exits early;
' otherwise the four timers end up enabled, from inside the branch and again on the last line.
Imports System.Threading
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no arguments and returns nothing: its input is Form2.ComboBox1.Text plus the connected
    ''' device, and its output is the log appended to TextBox7, the device fields and the timer
    ''' states. The branch tests are separate If blocks rather than ElseIf, but each compares
    ''' against a different string, so at most one branch runs per call. An unmatched value such as
    ''' "10" skips every branch and only reaches the final timer line. Every step uses Thread.Sleep,
    ''' so the calling thread is blocked for several seconds per call.
    ''' </summary>
    Private Sub obd_5baud_init()

        Dim devices As Integer

        Dim NumDevices As Integer

        Dim temp As Integer

        Dim rep_device_id As String
        Dim Path_char As String
        Dim tx_byte_value As Byte
        Dim No_COM_number As String
        Dim rep_erreur As String
        Dim tempstring_diag As String
        Dim Length_first_frame As String
        Dim devicestring As String
        Dim devicestring2 As String
        Dim Lreponse_byte As String
        Dim SEND_to_interface As String
        Dim TxBytes As Integer
        devices = 1

        Static ct1 As Integer = 0
        Static zz_wait_trames As Integer = 0

        rep_device_id = ""
        SEND_to_interface = " "
        Path_char = " "
        No_COM_number = " "
        ' Lreponse_byte starts as "99", and most branches overwrite it with "00". Only the "49"
        ' branch reads it back, as the test of its retry loop.
        Lreponse_byte = "99"
        Length_first_frame = "0"
        rep_erreur = ""
        tempstring_diag = ""

        ' With FT_LIST_NUMBER_ONLY only the count is wanted, so a one-character string is passed
        ' as the second argument and NumDevices receives the number that is shown next.
        devicestring2 = Chr(&H0)
        FT_Status = FT_GetNumberOfDevices(NumDevices, devicestring2, FT_LIST_NUMBER_ONLY)
        ' A failed count exits before any text box changes and before any device is opened, so the
        ' timers below are not enabled on this path.
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If
        TextBox1.Text = NumDevices.ToString

        ' The native call fills a pre-sized buffer of 16 spaces. The serial number ends at the
        ' first null character, which InStr finds and Strings.Left cuts at. Example: "ABCDEF"
        ' followed by a null gives InStr = 7, and Left keeps 7 - 1 = 6 characters.
        devicestring = Space(16)
        ' temp is never assigned, so it is 0 and the lookup by index always reads the first device
        ' in the list.
        FT_Status = FT_GetDeviceString(temp, devicestring, FT_LIST_BY_INDEX + FT_OPEN_BY_SERIAL_NUMBER)
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If
        ' FT_Serial_Number is assigned, not declared, here, so the trimmed value stays available
        ' to other members of the form.
        FT_Serial_Number = (Strings.Left(devicestring, InStr(1, devicestring, vbNullChar) - 1))
        TextBox2.Text = FT_Serial_Number

        ' The description gets a larger 64-character buffer and is trimmed at its null terminator
        ' the same way as the serial number.
        devicestring = Space(64)
        FT_Status = FT_GetDeviceString(temp, devicestring, FT_LIST_BY_INDEX + FT_OPEN_BY_DESCRIPTION)
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If
        FT_Description = (Strings.Left(devicestring, InStr(1, devicestring, vbNullChar) - 1))
        TextBox3.Text = FT_Description

        ' The device is opened by the description just read from index 0, and the handle goes into
        ' the FT_Handle field that every later call in this method uses. This is the only early
        ' exit that shows a message box; the other failures return silently.
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
        If (FT_Status <> FT_OK) Then
            MsgBox("Failed to open device.")
            Exit Sub
        End If


        ' Reset and then purge both directions, so bytes left from an earlier session cannot be
        ' taken for the reply that the poll loops below wait for.
        FT_Status = FT_ResetDevice(FT_Handle)
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If

        FT_Status = FT_Purge(FT_Handle, PURGE_TX Or PURGE_RX)
        If (FT_Status <> FT_OK) Then
            Exit Sub
        End If


        ' Branch "5": 9600 baud, timer4 at 2000 ms and Timer5 at 1000 ms, 1000 ms wait after the
        ' bit pattern and 200 ms before read_line_obd2. Branches "6" to "12", "18" and "19" follow
        ' the same layout with other bit patterns.
        If Form2.ComboBox1.Text = "5" Then
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            ' The status of SetBaudRate is overwritten by the next FT call without being tested.
            ' The baud rate governs how reply bytes are received, not the bit pattern, whose
            ' timing comes only from Thread.Sleep.
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)
            ' The log lines are fixed text, separate from the break calls below, so changing the
            ' pattern does not change what the log shows, and the reverse is true as well.
            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-1-1-1 1-1-1-1  5 baud init sync "
            ' The line stays released (idle) for 300 ms before the first bit is driven.
            Thread.Sleep(300)

            ' Break on holds the transmit line in the low state and break off releases it to the
            ' idle high state. At 5 baud one bit lasts 1/5 s = 200 ms, so every break call is
            ' followed by a 200 ms sleep. This first call is the first of ten 200 ms steps.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)


            ' Only the status of the first break-on decides whether the other nine steps are sent;
            ' their own statuses are overwritten and not tested. Ten steps take 10 × 200 ms = 2 s.
            ' Two calls of the same kind in a row, such as break on then break on, simply hold the
            ' level for another bit time.
            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' Pause after the last step, which is always break off, so the line is idle before
            ' polling. Total so far for this branch: 300 + 2000 + 1000 = 3.3 s.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ' ticking is a form-level field, so this reset also changes the value that other code
            ' on the form sees.
            ticking = 0

            ' rxbyte is preset to 0xFF so that a 0x55 left over from an earlier call cannot end
            ' the loop before any read is made. TxBytes starts at 0 so that the loop body runs.
            rxbyte = &HFF
            TxBytes = 0
            ' The loop ends after 100 reads, on rxbyte = 0x55, or as soon as the read reports a
            ' nonzero count in TxBytes. The first byte counted therefore ends it, whatever its
            ' value. VB's And evaluates all three terms, which is harmless here. How long 100
            ' reads take depends on the device's read timeout, which this method does not set.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                ' Reads at most one byte per pass into rxbyte, with the count going to TxBytes. A
                ' read that returns nothing leaves rxbyte unchanged, so the 0xFF preset stays in
                ' place.
                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            ' Short settle time before the line reader takes over. Whatever the poll loop consumed
            ' is no longer in the receive buffer for read_line_obd2.
            Thread.Sleep(200)


            ' The string returned by read_line_obd2 is ignored here; only the "27-1"/"27-2" branch
            ' inspects it.
            read_line_obd2("> ")

            ' Turns on both local timers and both Form2 timers after the init, whether or not a
            ' reply byte arrived.
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If

        ' Branch "6": same timing as "5" at 9600 baud, but its pattern starts with two break-on
        ' steps and the log names address 2A.
        If Form2.ComboBox1.Text = "6" Then
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            ' As in every branch, the baud rate is set before the break pattern, so the reply
            ' bytes are received at this rate.
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 2A "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' First of the ten 200 ms bit steps; only its status is tested below.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            ' The remaining nine steps follow, ending with break off so the line is left idle
            ' before the 1000 ms wait.
            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ' ticking, rxbyte and TxBytes are reset before each poll, so leftovers from a previous
            ' call or branch cannot end the loop early.
            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Stops on 100 reads, a 0x55 byte, or any nonzero byte count.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            Thread.Sleep(200)

            ' The line read follows the 200 ms pause. Its result is discarded, and no
            ' identification reader is called in this branch.
            read_line_obd2("> ")

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If

        ' Branch "7": 9600 baud, 2000/1000 ms timers, log names address 29. The layout is the same
        ' as "5", with its own pattern.
        If Form2.ComboBox1.Text = "7" Then
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 29 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-1-1-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)
            ' Start of the 2 s, ten-step pattern; the If below tests only this call's status.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' 1000 ms idle before polling; with the 300 ms idle and the 2 s pattern, polling
            ' starts about 3.3 s after the baud rate is set.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' The same bounded poll: at most 100 single-byte reads.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)

            End While
            Thread.Sleep(200)


            read_line_obd2("> ")

            ' The timers are enabled here and once more by the final line of the method, which
            ' only repeats the same settings.
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If
        'cartes KWP

        If Form2.ComboBox1.Text = "8" Then
            ' Branch "8": 9600 baud, 2000/1000 ms timers, log names address 02; the same steps as
            ' branch "18".
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 02 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' First bit step. Break on drives the line low, and each following call is held for
            ' 200 ms.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            ' The nine remaining steps run only if the first break-on succeeded.
            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' Wait 1000 ms before polling for the reply byte.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' The poll ends early on the first counted byte or on 0x55.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            Thread.Sleep(200)


            ' Reads the rest of the reply line after the 200 ms pause; the result is not kept.
            read_line_obd2("> ")

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If
        'cartes ms45 vernier
        If Form2.ComboBox1.Text = "9" Then
            ' Branch "9": 9600 baud, 2000/1000 ms timers, log names address 04; the same steps as
            ' branch "19" except that "19" goes on to read an identification frame.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 04 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-1-0-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' Ten 200 ms steps follow, starting with this break-on whose status gates the rest.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Bounded wait for the first reply byte.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            ' 200 ms pause, then the line read, whose result is discarded.
            Thread.Sleep(200)
            read_line_obd2("> ")

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If


        ' Branch "11": the same baud rate, timers, log text and break pattern as branch "5".
        If Form2.ComboBox1.Text = "11" Then
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-1-1-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)
            ' The first of ten 200 ms steps; a failure here skips the other nine and only logs the
            ' message.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Same poll as the other branches: 100 tries, 0x55, or any byte counted.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            Thread.Sleep(200)


            ' Ends like branch "5": the line read, then the timers.
            read_line_obd2("> ")

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If


        'Debut cartes mp9s ms41
        If Form2.ComboBox1.Text = "12" Then
            ' Branch "12": 9600 baud, 2000/1000 ms timers. Its break calls are the same sequence
            ' as branch "5", while its log text shows a different bit string.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-1-1-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)
            ' Start of the 2 s bit pattern.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Same bounded single-byte poll.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            Thread.Sleep(200)


            ' The line read after 200 ms; no identification reader follows in this branch.
            read_line_obd2("> ")

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If

        ' Branch "16": the only branch at 10417 baud. It does not set timer4 or Timer5 Interval,
        ' so they keep whatever value an earlier branch or the designer gave them.
        If Form2.ComboBox1.Text = "16" Then

            Lreponse_byte = "00"

            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10417 baud"
            ' The baud rate is set before the pattern so that the reply is received at 10417 baud.
            FT_Status = FT_SetBaudRate(FT_Handle, 10417)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 2A "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' First bit step of ten, each held 200 ms.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' 1000 ms idle; with the 300 ms idle and the 2 s pattern, about 3.3 s pass before
            ' polling.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' The poll ends on 100 reads, 0x55, or the first counted byte.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            ' This branch waits 400 ms instead of the usual 200 ms before the line read.
            Thread.Sleep(400)


            read_line_obd2("> ")

            ' The timers start with their previous intervals, since this branch does not set them.
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If

        ' cartes r4 ms43
        If Form2.ComboBox1.Text = "17" Then
            ' Branch "17": 9600 baud with the slower intervals, 4000 ms for timer4 and 2000 ms for
            ' Timer5, twice those of most branches. The two Form2 timers are switched off here and
            ' back on at the end of the branch, as in branches "23" and "39".
            timer4.Interval = 4000
            Timer5.Interval = 2000
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 29 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-1-1-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' First of the ten 200 ms steps; the If below tests only this call.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)
            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)


            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' 1000 ms wait before polling.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Bounded poll for the first reply byte.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            ' ticking is a form-level field, so zeroing it here leaves 0 rather than the poll
            ' count for any later code that reads it.
            ticking = 0
            TxBytes = 0
            ' Only 50 ms before the line read here, instead of the 200 ms used in most 9600-baud
            ' branches.
            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' After another 50 ms the identification reader read_trame_id_293251 is called; branch
            ' "19" calls the same reader.
            read_trame_id_293251()
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
            ' Form2.TextBox7 is filled with this fixed text only after the timers are back on.
            ' Branches "23" and "39" do the same with their own strings.
            Form2.TextBox7.Text = "2.CL1"
        End If

        ' Branch "18": the same baud rate, timers, log text and break pattern as branch "8".
        If Form2.ComboBox1.Text = "18" Then
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 02 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' Start of the 2 s bit pattern; its status gates the other nine steps.
            FT_Status = FT_SetBreakOn(FT_Handle)

            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' 1000 ms idle before polling.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Same bounded single-byte poll.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While

            Thread.Sleep(200)


            ' The line read after the 200 ms pause; its result is discarded.
            read_line_obd2("> ")

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If
        ' cartes bosch m74
        If Form2.ComboBox1.Text = "19" Then
            ' Branch "19": 9600 baud, 2000/1000 ms timers, log names address 04. After the line
            ' read it goes straight on to read_trame_id_293251 with no pause in between.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 04 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-1-0-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' First of ten 200 ms steps.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' Wait 1000 ms before polling.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' The poll ends on 100 reads, 0x55, or the first counted byte.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            Thread.Sleep(200)
            read_line_obd2("> ")
            ' Called right after read_line_obd2, unlike branch "17", which sleeps 50 ms between
            ' the two calls.
            read_trame_id_293251()
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If

        If Form2.ComboBox1.Text = "20" Then
            ' Branch "20": the only branch at 2400 baud, with 2000/1000 ms timers. Its log names
            ' address 52.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 2400 baud"
            ' Only the reply rate differs from other branches; the bit pattern itself is still
            ' timed at 200 ms per step.
            FT_Status = FT_SetBaudRate(FT_Handle, 2400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 52 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-1 0-1-0-1  5 baud init sync "
            Thread.Sleep(300)

            ' Start of the ten-step pattern.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' 1000 ms idle before polling.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Bounded wait for the first reply byte.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            Thread.Sleep(200)

            ' The line read after 200 ms, with no identification reader after it.
            read_line_obd2("> ")

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If

        If Form2.ComboBox1.Text = "23" Then
            ' Branch "23": 9600 baud with 4000/2000 ms intervals, the Form2 timers off during the
            ' init, and the log naming address 7A.
            timer4.Interval = 4000
            Timer5.Interval = 2000
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 7A "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-0 0-0-0-1  5 baud init sync"
            Thread.Sleep(300)

            ' First bit step; the next eight steps include a run of break-off calls, each holding
            ' the line high for another 200 ms.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)


            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)


            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' 1000 ms idle before polling.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Same bounded single-byte poll.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)

            End While
            ' Resets the shared ticking field after the poll, as branches "17" and "39" do.
            ticking = 0
            TxBytes = 0
            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The identification reader for this branch is read_trame_id_7A3150, which the "27"
            ' branch also uses when it sees the second reply pattern.
            read_trame_id_7A3150()
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
            ' Fixed text for Form2.TextBox7, written after the timers are restarted.
            Form2.TextBox7.Text = "5.INJ"
        End If

        ' Branch "27-1" or "27-2": 10400 baud and no timer intervals set. It is the only branch
        ' that examines the read_line_obd2 reply and chooses its next steps from it.
        If Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2" Then

            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
            ' 10400 baud for the reply; the pattern timing is unchanged.
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 7A "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-0 0-0-0-1  5 baud init sync "
            Thread.Sleep(300)

            ' First of ten 200 ms steps.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' Only 300 ms idle before polling here, against 1000 ms in the 9600-baud branches, so
            ' polling starts 300 + 2000 + 300 = 2.6 s after the baud rate is set.
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Bounded poll; the line read follows with no pause.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            ' The returned text is kept for the pattern tests below.
            tempstring_diag = read_line_obd2("> ")

            ' Mid is 1-based. Offsets 9 and 12 are 3 apart, the width of one "XX " pair, so the
            ' five characters are accepted at either of two adjacent positions. A reply shorter
            ' than the offset gives a shorter string from Mid and fails the test.
            If (Mid(tempstring_diag, 9, 5) = "D0 8F") Or (Mid(tempstring_diag, 12, 5) = "D0 8F") Then
                Thread.Sleep(50)

                ' Sends the single byte 0x70 after 50 ms and logs it, then reads the next line.
                tx_byte_value = &H70
                FT_Write_Bytes(FT_Handle, tx_byte_value, 1, 1)
                Thread.Sleep(100)
                TextBox7.Text = TextBox7.Text & vbNewLine & " T KW2\ 0x70"
                read_line_obd2("> ")
                ' Tree_Sirius runs, and this form's own ComboBox1 is set; it is not
                ' Form2.ComboBox1, which chose the branch. read_trame_id is called after another
                ' 50 ms.
                Tree_Sirius()
                ComboBox1.Text = "Sirius 32"
                Thread.Sleep(50)
                read_trame_id()

            End If

            ' Tested independently of the previous If, so a reply with "D0 8F" at one offset and
            ' "0B 85" at the other would run both paths. A reply with neither leaves the tree and
            ' the box unchanged and reads no identification.
            If (Mid(tempstring_diag, 9, 5) = "0B 85") Or (Mid(tempstring_diag, 12, 5) = "0B 85") Then

                ' The colon-separated statements run left to right: tree, box text, 50 ms pause,
                ' then read_trame_id_7A3150.
                Tree_Fenix5() : ComboBox1.Text = "Fenix 5" : Thread.Sleep(50) : read_trame_id_7A3150()
            End If


            ' The timers are enabled whichever pattern, if any, matched.
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True

        End If

        ' Branch "29": 10400 baud, log names address 29, 300 ms idle after the pattern, and two
        ' line reads with no identification reader.
        If Form2.ComboBox1.Text = "29" Then
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 29 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-0 0-0-0-1  5 baud init sync "
            Thread.Sleep(300)

            ' First of ten 200 ms steps.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)


            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)


            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' 300 ms idle before polling, as in the other 10400-baud branches.
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Bounded poll; the first line read follows at once.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            read_line_obd2("> ")


            ' The two 50 ms sleeps add up to a 100 ms pause before the log line and the second
            ' read.
            Thread.Sleep(50)

            Thread.Sleep(50)


            TextBox7.Text = TextBox7.Text & vbNewLine & " T KW2\ 0x70"
            ' The second line read, whose result is also discarded.
            read_line_obd2("> ")
            Thread.Sleep(50)

            ' The timers are enabled with whatever intervals they already had.
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True

        End If

        ' Branch "31": 9600 baud, log names address 01, the same break pattern as branch "5". It
        ' leaves the timer intervals unchanged.
        If Form2.ComboBox1.Text = "31" Then
            Lreponse_byte = "00"
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-1-1-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' Start of the 2 s pattern.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' 1000 ms idle before polling.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Same bounded single-byte poll.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            Thread.Sleep(200)

            ' The line read after 200 ms; the timers follow.
            read_line_obd2("> ")


            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True

        End If

        ' Branch "32": 10400 baud, log names address 51, and read_trame_id_513150 at the end.
        If Form2.ComboBox1.Text = "32" Then
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 51 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-1-1-1 0-1-0-1  5 baud init sync "
            Thread.Sleep(300)
            ' First of ten steps; the last five alternate break off and on, one 200 ms bit each.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)


            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If
            ' 300 ms idle before polling.
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' The poll ends on 100 reads, 0x55, or the first counted byte.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            read_line_obd2("> ")


            ' The two 50 ms sleeps make a 100 ms gap between the two line reads.
            Thread.Sleep(50)

            Thread.Sleep(50)

            read_line_obd2("> ")
            Thread.Sleep(50)

            ' The identification reader is called 50 ms after the second line read.
            read_trame_id_513150()

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True

        End If

        ' cartes SAGEM Sirius 32 aussi trouvée avec 0x55 rate =10400 baud
        If Form2.ComboBox1.Text = "36" Then
            ' Branch "36": 10400 baud, log names address 7A, then the 0x70 byte and read_trame_id.
            ' Branch "47-1"/"47-2" follows the same steps.
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 7A "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-0 0-0-0-1  5 baud init sync "
            Thread.Sleep(300)

            ' First of ten 200 ms steps; this pattern matches the one in branches "23", "27" and
            ' "47".
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If
            ' 300 ms idle before polling.
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Bounded wait for the first reply byte.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While

            read_line_obd2("> ")

            Thread.Sleep(50)

            ' Unlike branch "27", this branch sends 0x70 without checking the reply first. The
            ' byte goes out 50 ms after the first line read and is logged before the second read.
            tx_byte_value = &H70
            FT_Write_Bytes(FT_Handle, tx_byte_value, 1, 1)
            Thread.Sleep(50)
            TextBox7.Text = TextBox7.Text & vbNewLine & " T KW2\ 0x70"
            read_line_obd2("> ")
            Thread.Sleep(50)

            ' read_trame_id runs 50 ms after the second line read, and the timers follow.
            read_trame_id()
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If
        'cartes ms43 9 baud
        If Form2.ComboBox1.Text = "39" Then
            ' Branch "39": 9600 baud with 4000/2000 ms intervals and the Form2 timers off during
            ' the init; log names address 2F.
            timer4.Interval = 4000
            Timer5.Interval = 2000
            Form2.Timer1.Enabled = False
            Form2.Timer2.Enabled = False
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 9600 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 2F "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-0-0-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' First step; the next four are all break off, so the line stays high for 4 × 200 =
            ' 800 ms in a row.
            FT_Status = FT_SetBreakOn(FT_Handle)  '2f
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If

            ' 1000 ms idle before polling.
            Thread.Sleep(1000)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Same bounded single-byte poll.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            ' Resets the shared ticking field after the poll.
            ticking = 0
            TxBytes = 0

            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)

            ' The identification reader for this branch is read_trame_id_2F_3150, called 50 ms
            ' after the line read.
            read_trame_id_2F_3150()
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
            ' Fixed text for Form2.TextBox7, written after the timers are back on.
            Form2.TextBox7.Text = "1TIR"
        End If


        ' sagem sirius 32
        If Form2.ComboBox1.Text = "40" Then

            ' Branch "40": 10400 baud, log names address 37. It sends 0x70 between two line reads
            ' and calls no identification reader.
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 37 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-0-0-1 0-0-1-1 5baud init sync "
            Thread.Sleep(300)

            ' First of ten 200 ms steps.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If
            ' 300 ms idle before polling.
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' The poll ends on 100 reads, 0x55, or the first counted byte.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            read_line_obd2("> ")
            Thread.Sleep(50)

            ' The 0x70 byte is sent 50 ms after the first line read. Unlike branches "36" and
            ' "47", no log line is added for it.
            tx_byte_value = &H70
            FT_Write_Bytes(FT_Handle, tx_byte_value, 1, 1)
            Thread.Sleep(50)
            read_line_obd2("> ")


            Thread.Sleep(50)

            ' The timers are enabled with their existing intervals.
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If

        If Form2.ComboBox1.Text = "41" Then
            ' Branch "41": the same steps as branch "40" after the pattern, with the log naming
            ' address 32 and its own break pattern.
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 32 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-1 0-0-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' Start of the 2 s pattern.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If
            ' 300 ms idle before polling.
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Same bounded single-byte poll.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            read_line_obd2("> ")
            Thread.Sleep(50)

            ' Sends 0x70 50 ms after the first line read, then reads again after another 50 ms.
            tx_byte_value = &H70
            FT_Write_Bytes(FT_Handle, tx_byte_value, 1, 1)
            Thread.Sleep(50)
            read_line_obd2("> ")

            Thread.Sleep(50)

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If

        ' Branch "45-1" or "45-2": 10400 baud, then two line reads and read_trame_id_ae50; no byte
        ' is sent.
        If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-0-0 1-0-1-0  5 baud init sync "
            Thread.Sleep(300)

            ' First of ten 200 ms steps.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If
            ' 300 ms idle before polling.
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Bounded poll; the first line read follows with no pause.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While

            read_line_obd2("> ")
            ' Two 50 ms sleeps make a 100 ms gap before the second line read.
            Thread.Sleep(50)
            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The identification reader is called 50 ms after the second line read.
            read_trame_id_ae50()

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True

        End If

        If Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2" Then
            ' Branch "47-1" or "47-2": 10400 baud, log names address 7A, with the same pattern,
            ' 0x70 byte and read_trame_id as branch "36".
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 7A "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-0-1-0 0-0-0-1  5 baud init sync "
            Thread.Sleep(300)

            ' First of ten 200 ms steps.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If
            ' 300 ms idle before polling.
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' The poll ends on 100 reads, 0x55, or the first counted byte.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            read_line_obd2("> ")
            Thread.Sleep(50)

            ' The 0x70 byte is written 50 ms after the first line read and logged before the
            ' second read.
            tx_byte_value = &H70
            FT_Write_Bytes(FT_Handle, tx_byte_value, 1, 1)
            Thread.Sleep(50)
            TextBox7.Text = TextBox7.Text & vbNewLine & " T KW2\ 0x70"
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' read_trame_id runs 50 ms after the second line read.
            read_trame_id()

            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True
        End If


        ' Branch "49": 10400 baud, log names address 2C, and the whole init wrapped in a retry
        ' loop driven by the length of the identification reply.
        If Form2.ComboBox1.Text = "49" Then
            ' Setting "00" makes the loop test true (length 2 < 30), so the loop body runs at
            ' least once.
            Lreponse_byte = "00"

            ' Repeats the whole init, from setting the baud rate to reading the identification
            ' frame, until read_trame_id_2C3150 returns 30 or more characters. After each shorter
            ' answer the user is asked whether to try again or to stop.
            While Len(Lreponse_byte) < 30
                TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
                ' Inside the loop, so every retry sets the baud rate again and resends the full
                ' ten-step pattern.
                FT_Status = FT_SetBaudRate(FT_Handle, 10400)

                TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

                TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 2C "
                TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 1-1-0-0 1-0-1-1  5 baud init sync "
                Thread.Sleep(300)
                ' First of ten 200 ms steps, repeated on every pass.
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)

                If FT_Status = FT_OK Then
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Thread.Sleep(200)
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Thread.Sleep(200)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Thread.Sleep(200)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Thread.Sleep(200)

                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Thread.Sleep(200)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Thread.Sleep(200)
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Thread.Sleep(200)
                    FT_Status = FT_SetBreakOn(FT_Handle)
                    Thread.Sleep(200)
                    FT_Status = FT_SetBreakOff(FT_Handle)
                    Thread.Sleep(200)
                ElseIf FT_Status <> FT_OK Then
                    TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
                End If
                ' 300 ms idle before polling; each pass takes at least 300 + 2000 + 300 = 2.6 s
                ' before the poll starts.
                Thread.Sleep(300)

                TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

                ' ticking and rxbyte are reset on every pass, so one pass's reply byte cannot end
                ' the next pass's poll early.
                ticking = 0

                rxbyte = &HFF
                TxBytes = 0
                ' Bounded poll for the first reply byte on each pass.
                While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                    ticking = ticking + 1

                    FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
                End While
                Thread.Sleep(50)
                read_line_obd2("> ")

                ' The two 50 ms sleeps add up to 100 ms before the second line read.
                Thread.Sleep(50)

                Thread.Sleep(50)

                read_line_obd2("> ")

                Thread.Sleep(50)
                ' The string from this call is not kept. Only the result of the second call on the
                ' next line is tested, so each pass calls the reader twice.
                read_trame_id_2C3150()
                Lreponse_byte = read_trame_id_2C3150()
                ' With AndAlso, the dialog appears only for replies under 30 characters. Retry
                ' starts a new pass; Cancel leaves the loop with the short reply still in
                ' Lreponse_byte. The timers are enabled either way.
                If Len(Lreponse_byte) < 30 AndAlso MsgBox("No identification frame received. Retry?", MsgBoxStyle.RetryCancel) = MsgBoxResult.Cancel Then
                    Exit While
                End If

            End While
            ' Reached after a long enough reply or after Cancel.
            timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True

        End If

        ' Branch "53": 10400 baud, log names address 01, two line reads and read_trame_id_0151. It
        ' is the only branch that does not enable the timers itself; it relies on the final line
        ' of the method.
        If Form2.ComboBox1.Text = "53" Then
            TextBox7.Text = TextBox7.Text & vbNewLine & "FTDI USB device set for 10400 baud"
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Bus idle for 300 mS"

            TextBox7.Text = TextBox7.Text & vbNewLine & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbNewLine & "K-line is to 1  > 0-1-1-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)

            ' First of ten 200 ms steps; seven break-on calls in a row follow the first break-off.
            FT_Status = FT_SetBreakOn(FT_Handle)
            Thread.Sleep(200)

            If FT_Status = FT_OK Then
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)

                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOn(FT_Handle)
                Thread.Sleep(200)
                FT_Status = FT_SetBreakOff(FT_Handle)
                Thread.Sleep(200)

            ElseIf FT_Status <> FT_OK Then
                TextBox7.Text = TextBox7.Text & vbNewLine & "impossible to get K-line to 1"
            End If
            ' 300 ms idle before polling.
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbNewLine & "Waiting for answer "

            ticking = 0

            rxbyte = &HFF
            TxBytes = 0
            ' Same bounded single-byte poll.
            While ((ticking < 100) And (rxbyte <> &H55) And (TxBytes = 0))

                ticking = ticking + 1

                FT_Status = FT_Read_Bytes(FT_Handle, rxbyte, 1, TxBytes)
            End While
            read_line_obd2("> ")
            ' Two 50 ms sleeps give a 100 ms gap between the line reads.
            Thread.Sleep(50)
            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The identification reader is called 50 ms after the second line read.
            read_trame_id_0151()

        End If

        ' Runs after any branch and also when no branch matched. For branch "53" and for unmatched
        ' selections it is the only place the timers are enabled; the early exits near the top
        ' return before reaching it.
        timer4.Enabled = True : Timer5.Enabled = True : Form2.Timer1.Enabled = True : Form2.Timer2.Enabled = True

    End Sub

End Class
