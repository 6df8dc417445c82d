Imports System.Threading

Partial Public Class Form4
    Inherits Form

    ''' <summary>
    ''' Opens the first FTDI adapter, resets and purges it, then runs the 5-baud wake-up for the
    ''' profile chosen in Form2.ComboBox1 and waits for the unit's 0x55 sync byte. The profile
    ''' branches are separate If blocks with distinct texts, so at most one runs. "27-1"/"27-2",
    ''' "45-1"/"45-2" and "47-1"/"47-2" each share a branch. If the text matches no branch, the
    ''' device stays opened, reset and purged and nothing is sent. Everything runs on the calling
    ''' thread and blocks in Thread.Sleep. A 9600-baud branch sleeps 300 + 200 + 9 x 200 + 1000 +
    ''' 200 = 3500 ms before its follow-up reads. If this runs on the UI thread, the form cannot
    ''' repaint during these sleeps.
    ''' </summary>
    Private Sub obd_5baud_init()
        ' numDevs receives the device count from the first driver query and is only copied into
        ' TextBox1. Nothing in the method compares it with zero or with the index used below.
        Dim numDevs As Integer
        Dim index As Integer
        ' i7 is shared by every branch's sync wait. Each wait sets it back to 0 before looping, so
        ' a count left by an earlier branch or pass cannot end the next wait before its first
        ' read.
        Dim i7 As Integer
        ' x counts the passes of the profile "49" retry loop. It is a non-Static local, so it
        ' starts at 0 on every call, and each call gets its own limit of twenty passes.
        Dim x As Integer
        Dim m1 = 1
        Static lastIndex As Integer = 0
        Static lastPresence As Integer = 0
        Dim message As String = ""
        Dim myString As String = " "
        Dim myhexString As String = " "
        ' txbyte holds the single byte that profiles "27-1", "27-2", "36", "40", "41", "47-1" and
        ' "47-2" write after the sync read. Each of those branches sets it to 112 immediately
        ' before its write.
        Dim txbyte As Byte
        Dim myASCIIstring As String = " "
        ' char5 starts at "99" on each call. Most 9600-baud branches, profile "16" and profile
        ' "49" overwrite it with "00". Only the profile "49" loop reads it, as its exit test.
        Dim char5 As String = "99"
        Dim char6 As String = "0"

        ' &H80000000 asks the D2XX list call for the device count only. On a nonzero status the
        ' method returns without any message.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_GetNumberOfDevices(numDevs, vbNullChar, &H80000000)
        ' FT_Status is a shared field rather than a local, so after any early exit it still holds
        ' the failing code from the query that stopped the method.
        If (D2XX_Unit_NET.FT_Status <> 0) Then
            Exit Sub

        End If
        ' A count of zero does not stop the method here. The status of the next query decides
        ' whether it carries on.
        TextBox1.Text = numDevs.ToString
        ' The driver fills a preset buffer, so its length is fixed before the call: 16 characters
        ' here, 64 for the description below.
        Dim sernum As String = Space(16)

        ' index is never assigned, so it is 0 and this asks for the first device in the list.
        ' &H40000001 combines the list-by-index flag with the serial-number selector, which is why
        ' a string comes back rather than a count.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_GetDeviceString(index, sernum, &H40000001)
        ' A failure here exits after TextBox1 has been updated, so the count shows the new value
        ' while TextBox2 and TextBox3 keep whatever they showed before.
        If (D2XX_Unit_NET.FT_Status <> 0) Then
            Exit Sub
        End If

        ' The driver ends the text with a null character. InStr finds it and Left keeps what
        ' precedes it: "AB12" followed by the terminator gives InStr = 5 and Left(..., 4) =
        ' "AB12". If no terminator is present, InStr returns 0 and Left is given -1, which throws.
        D2XX_Unit_NET.FT_Serial_Number = Left(sernum, InStr(1, sernum, vbNullChar) - 1)
        ' TextBox2 receives the trimmed serial, so none of the padding spaces or the terminator
        ' from the 16-character buffer reach the display.
        TextBox2.Text = D2XX_Unit_NET.FT_Serial_Number

        ' The same buffer is refilled with 64 characters to make room for the longer description
        ' string.
        sernum = Space(64)

        ' The same query for device 0, with the description selector (&H40000002) in place of the
        ' serial number.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_GetDeviceString(index, sernum, &H40000002)
        ' A failing description query exits before FT_Description is written, so the open below is
        ' never attempted after this call fails.
        If (D2XX_Unit_NET.FT_Status <> 0) Then
            Exit Sub
        End If

        ' The same trimming as for the serial number applies. A description "Cable X1" followed by
        ' the terminator gives InStr = 9, and Left(..., 8) returns "Cable X1" without the padding.
        D2XX_Unit_NET.FT_Description = Left(sernum, InStr(1, sernum, vbNullChar) - 1)
        ' TextBox3 shows the exact string then passed to the open call, so the text on screen is
        ' the description that selects the device.
        TextBox3.Text = D2XX_Unit_NET.FT_Description

        ' Opens by the description just read rather than by index, and 2 selects
        ' open-by-description. The handle goes into FT_Handle, which every later call in this
        ' method uses.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_OpenByDescription(D2XX_Unit_NET.FT_Description, 2, D2XX_Unit_NET.FT_Handle)

        ' This is the only setup failure the user is told about. The failures before and after it
        ' return silently.
        If (D2XX_Unit_NET.FT_Status <> 0) Then
            ' No handle was obtained on this path, so the method stops before any reset, purge,
            ' baud or break call could run against an invalid FT_Handle.
            MsgBox("Failed to open device.")
            Exit Sub
        End If

        ' The reset comes before any signalling, so the init starts from the device's reset state.
        ' A failure returns without a message.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_ResetDevice(D2XX_Unit_NET.FT_Handle)
        ' From here on, every exit and the normal end of the method leave FT_Handle open. No call
        ' in this method closes it, whichever branch runs.
        If (D2XX_Unit_NET.FT_Status <> 0) Then
            Exit Sub
        End If

        ' 3 purges both the receive and the transmit buffer (1 and 2 together). Without this, a
        ' stale byte left in the receive buffer could be read as the reply in the wait loop.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Purge(D2XX_Unit_NET.FT_Handle, 3)
        ' The purge runs only after a successful reset, so the buffers are cleared on the reset
        ' device, and any branch below starts with empty receive and transmit buffers.
        If (D2XX_Unit_NET.FT_Status <> 0) Then
            Exit Sub
        End If

        ' Profile "5" reads the reply at 9600 baud. timer4 and Timer5 get intervals here but are
        ' not enabled in this branch.
        If Form2.ComboBox1.Text = "5" Then
            ' timer4 gets twice Timer5's period, 2000 ms against 1000 ms. Profile "17" keeps the
            ' same 2:1 ratio with 3000 and 1500 ms.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            ' The "00" written here is not read again in this branch. Only the profile "49" loop
            ' tests char5.
            char5 = "00"
            ' Every log line is appended with a CRLF in front of it, and TextBox7 is never cleared
            ' here, so the box keeps the text of earlier inits above the current one.
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            ' The rate is set before the address goes out because it is the rate the sync reply is
            ' read at. The break-driven address bits do not depend on it. If this rate does not
            ' match the unit, the reply is read as a different byte value and the loop never sees
            ' &H55.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            ' The address and the pattern written to the log are plain text. Only the break calls
            ' below reach the line, so editing these strings changes the display and not what is
            ' sent.
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-1-1-1 1-1-1-1  5 baud init sync "
            ' The line is held idle for 300 ms before the first address bit, matching the log line
            ' above.
            Thread.Sleep(300)
            ' Start bit of the 5-baud address. Break on holds the adapter's transmit line in the
            ' break state, and break off returns it to idle. Each state is held for 200 ms, which
            ' is one bit at 5 baud (1000 ms / 5 = 200 ms). The start bit plus the nine steps below
            ' take 10 x 200 = 2000 ms.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            ' This 200 ms sleep holds the start bit. The test below is made after the sleep, so a
            ' failed start bit still costs the full 200 ms before the branch takes the Else path.
            Thread.Sleep(200)
            ' Only the status of the first break call decides whether the address is sent. Each
            ' later break call overwrites FT_Status without being tested.
            If D2XX_Unit_NET.FT_Status = 0 Then
                ' Each break call from here on is one bit, in send order, held for the 200 ms
                ' sleep that follows it. Adding, removing or swapping one call shifts every later
                ' bit and changes the address the unit sees.
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                ' With the start bit counted, this branch sends ten states in this order: on, off,
                ' on, on, on, on, off, on, on, off. Profiles "11", "12" and "31" make the same ten
                ' calls.
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                ' The sequence ends with break off so the line is back at idle while the unit
                ' replies.
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                ' This last sleep completes the tenth 200 ms state. The 1000 ms sleep that follows
                ' keeps the line idle, so the line has been idle for 1200 ms by the time the first
                ' read attempt runs.
                Thread.Sleep(200)
            Else
                ' Reached only when the first break call failed. The address bits are then not
                ' sent, but the branch still waits for a reply and goes on to its reads.
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            ' The adapter buffers received bytes, so a reply that arrives during this sleep is
            ' read afterwards rather than lost.
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ' ticking and rxbyte are not local to this method, so both are reset before every
            ' wait. rxbyte starts at 255 so a value left from an earlier run cannot equal &H55 and
            ' end the loop at once.
            ticking = 0
            ' Because the loop test requires rxbyte <> &H55, the 255 preset guarantees that at
            ' least one read attempt is made, even if rxbyte held &H55 from a previous init.
            rxbyte = 255
            i7 = 0
            ' The loop stops after 100 read attempts, when 0x55 arrives, or as soon as any byte is
            ' read. i7 receives the number of bytes returned, so a first byte other than 0x55 also
            ' ends the loop. How long 100 attempts take depends on the read timeout in effect on
            ' the handle.
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ' ticking records how many reads were made. It is 1 when the first read returned a
                ' byte and can reach at most 100. Its value is not shown or used afterwards in
                ' this branch.
                ticking = ticking + 1
                ' Nothing after the loop tests rxbyte, ticking or this status. The branch goes on
                ' to its pause and read whether 0x55 arrived, some other byte arrived, or nothing
                ' came.
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            ' A 200 ms pause separates the sync wait from the next read in this branch.
            Thread.Sleep(200)

            ' Every read_line_obd2 call in this method passes "> " as its argument. In profile "5"
            ' this single call ends the branch, and no identification request follows.
            read_line_obd2("> ")

        End If
        ' Profile "6" uses the same timing and 9600-baud reply rate as profile "5". Only its break
        ' sequence differs.
        If Form2.ComboBox1.Text = "6" Then
            ' This branch sets the same intervals as profile "5", so selecting "6" after "5", or
            ' the reverse, leaves the timers unchanged.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 2A "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)
            ' In this branch the ten states are on, on, off, on, off, on, off, on, on, off.
            ' Profile "16" makes exactly this sequence of calls, but reads at 10417 baud.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                ' The final break off is the tenth state, so the 200 ms sleep after it is part of
                ' the 2000 ms address time and not an extra delay.
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            ' When the first break call succeeds, the time before the first read attempt is 300 +
            ' 2000 + 1000 = 3300 ms. When it fails, the nine later states are skipped and the time
            ' drops to 300 + 200 + 1000 = 1500 ms.
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                ' The read asks for one byte at a time, so a reply of several bytes is consumed
                ' only up to its first byte here. Any bytes after it stay in the adapter's buffer
                ' for the read_line_obd2 call below.
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            Thread.Sleep(200)

            ' This read always follows the fixed 200 ms pause, so it starts at least 200 ms after
            ' the sync loop has ended, however that loop ended.
            read_line_obd2("> ")

        End If
        ' Profile "7" uses the same timing and rate as profile "5", with its own break sequence.
        If Form2.ComboBox1.Text = "7" Then
            ' Each profile has its own copy of this code. Editing one branch changes only that
            ' profile, even where two branches make identical calls.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 29 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-1-1-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)
            ' The ten states here are on, off, on, on, off, on, off, on, on, off. Profile "17"
            ' sends the same sequence but uses longer timer intervals and a different tail.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                ' Ending on break off leaves the line idle. The 1000 ms sleep that follows is the
                ' only time the unit has to answer before polling begins, although later bytes are
                ' still buffered.
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            Thread.Sleep(200)

            ' Profile "7" ends after this one read, with no identification request and without
            ' enabling the timers.
            read_line_obd2("> ")
        End If


        ' Profile "8" uses the same timing and rate as profile "5", with its own break sequence.
        If Form2.ComboBox1.Text = "8" Then
            ' Profile "8" uses the same 2000 and 1000 ms intervals as most 9600-baud branches.
            ' Profile "18" repeats this branch's calls.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 02 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)
            ' Here the ten states are on, on, off, on, on, on, off, on, on, off, with three
            ' break-on states in a row after the first break off.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            ' The fixed 1000 ms wait does not depend on the selected rate. At 9600 baud, a
            ' one-byte reply of about ten bits takes roughly 1 ms to arrive, so the reply comes in
            ' well inside this wait if the unit answers promptly.
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            Thread.Sleep(200)

            ' Profile "8" ends after this single read.
            read_line_obd2("> ")
        End If


        ' Profile "9" uses the same timing and rate as profile "5", with its own break sequence.
        If Form2.ComboBox1.Text = "9" Then
            ' This branch differs from profile "5" in its address text and its break sequence. Its
            ' rate, intervals and tail are the same.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 04 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-1-0-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)
            ' The ten states here are on, on, on, off, on, on, off, on, on, off. Profile "19"
            ' makes this same sequence and then requests identification.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            ' The sleep here matches every other 9600-baud branch, so in profile "9" the reply to
            ' the address is polled about 1000 ms after the final break off.
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            Thread.Sleep(200)

            ' Profile "9" stops after this read. The identification request that follows this
            ' sequence is made only in profile "19".
            read_line_obd2("> ")
        End If
        ' Profile "11" makes the same break calls and writes the same log text as profile "5".
        If Form2.ComboBox1.Text = "11" Then
            ' Profile "11" sets the same intervals and char5 value as profile "5", so all side
            ' effects on the form's fields match between the two.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-1-1-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            ' A failed start bit skips all nine remaining states in this branch. The line then
            ' stays in whatever state the failed call left it in, and the wait below still runs.
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            ' In this branch, as in the other copies, the wait is measured from the end of the
            ' last 200 ms state.
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            Thread.Sleep(200)

            ' Profile "11" also ends with one read and no identification request.
            read_line_obd2("> ")
        End If
        ' Profile "12" makes the same break calls as profile "5".
        If Form2.ComboBox1.Text = "12" Then
            ' The tail after the sync loop also matches profile "5": a 200 ms pause, then one
            ' read, then the branch ends.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-1-1-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            ' The nine calls after the start bit are the same as in profile "5": off, on, on, on,
            ' on, off, on, on, off.
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            ' Profile "12" uses the 200 ms gap between the sync wait and the read that the
            ' 9600-baud branches share.
            Thread.Sleep(200)

            read_line_obd2("> ")
        End If
        ' Profile "16" reads the reply at 10417 baud, not the 10400 the other fast profiles use.
        ' timer4 and Timer5 keep whatever intervals they already had.
        If Form2.ComboBox1.Text = "16" Then
            ' This branch assigns char5 but, unlike the 9600-baud branches, sets no timer
            ' interval, so timer4 and Timer5 keep the values set by the last branch or code that
            ' assigned them.
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10417 baud"
            ' At 10417 baud a bit lasts about 96.0 µs, against about 104.2 µs at 9600. Reading at
            ' a rate the unit does not use would give the wrong byte value in rxbyte.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10417)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 2A "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-0 1-0-1-1  5 baud init sync "
            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            ' The nine calls after the start bit are on, off, on, off, on, off, on, on, off, the
            ' same as in profile "6".
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            ' Counting this wait, the time before polling starts is 300 + 2000 + 1000 = 3300 ms,
            ' the same as in the 9600-baud branches.
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            ' This branch pauses 400 ms after the sync wait, twice the 200 ms used in the
            ' 9600-baud branches.
            Thread.Sleep(400)


            ' With the 400 ms pause, this branch sleeps 3700 ms in total when the address is sent,
            ' 200 ms more than a 9600-baud branch.
            read_line_obd2("> ")

        End If
        ' Profile "17" sets longer timer intervals (3000 and 1500 ms). In this branch the pattern
        ' line is logged only after the first break call succeeds.
        If Form2.ComboBox1.Text = "17" Then
            ' These intervals are the only ones this branch enables, so the 3000 and 1500 ms
            ' values are the ones that take effect when profile "17" runs.
            timer4.Interval = 3000
            Timer5.Interval = 1500
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 29 "

            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            ' Because the pattern line sits inside this If, a failed start bit leaves only the
            ' "impossible to get K-line to 1" line in the log for this branch, with no pattern
            ' line.
            If D2XX_Unit_NET.FT_Status = 0 Then
                TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-1-1-0 1-0-1-1  5 baud init sync "
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            ' With no pause after the loop, the total sleep in this branch is 300 + 2000 + 1000 =
            ' 3300 ms, 200 ms less than profile "7", which sends the same address bits.
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            ' This branch reads straight after the sync wait, with no pause in between.
            read_line_obd2("> ")

            ' The value returned by read_trame_id_293251 is not stored here, and the
            ' read_line_obd2 call after it runs regardless of what the request produced.
            read_trame_id_293251()
            ' This second read comes directly after the identification request, with no sleep
            ' between them.
            read_line_obd2("> ")
            ' The timers are enabled only after the identification exchange, so they start once
            ' the init is done. No other branch enables them.
            timer4.Enabled = True
            ' Enabling both timers here means their first ticks come about 1500 ms (Timer5) and
            ' 3000 ms (timer4) after the init ends. The ticks are raised on the UI thread, and
            ' only once this method has returned.
            Timer5.Enabled = True


        End If

        ' Profile "18" makes the same break calls as profile "8".
        If Form2.ComboBox1.Text = "18" Then
            ' The intervals and char5 value match profile "8" as well, so apart from the selected
            ' text, choosing "18" has the same effects as choosing "8".
            timer4.Interval = 2000
            Timer5.Interval = 1000
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 02 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            ' When the first break call succeeds, the time before polling starts is the same 3300
            ' ms as in profile "8".
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            Thread.Sleep(200)

            ' Profile "18" ends after this read, like profile "8".
            read_line_obd2("> ")
        End If

        ' Profile "19" makes the same break calls as profile "9" and adds an identification
        ' request after the read.
        If Form2.ComboBox1.Text = "19" Then
            ' Apart from the request at the end, this branch sets the same fields and sends the
            ' same bits as profile "9".
            timer4.Interval = 2000
            Timer5.Interval = 1000
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 04 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-1-0-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            ' The 200 ms pause comes before both of the following calls. No further sleep
            ' separates the read from the identification request.
            Thread.Sleep(200)


            read_line_obd2("> ")
            ' The string returned by read_trame_id_293251 is discarded here, and the timers are
            ' not enabled, unlike the other branch that calls it.
            read_trame_id_293251()
        End If

        ' Profile "20" reads the reply at 2400 baud.
        If Form2.ComboBox1.Text = "20" Then
            ' This branch sets the usual 9600-baud intervals even though it reads at 2400 baud,
            ' because the interval values are independent of the rate.
            timer4.Interval = 2000
            Timer5.Interval = 1000
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 2400 baud"
            ' At 2400 baud the reply takes about four times as long per byte as at 9600, and the
            ' buffered read below still picks it up.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 2400)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 52 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-1 0-1-0-1  5 baud init sync "
            Thread.Sleep(300)
            ' The ten states here are on, on, off, on, on, off, on, off, on, off. It is the only
            ' sequence in this method that ends in an alternating on, off, on, off run.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            ' At 2400 baud a ten-bit byte takes about 4.2 ms to arrive, still far inside this 1000
            ' ms wait.
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            Thread.Sleep(200)

            ' Profile "20" ends after this read, without an identification request.
            read_line_obd2("> ")
        End If

        ' Profiles "27-1" and "27-2" read at 10400 baud, wait 300 ms instead of 1000 ms before the
        ' sync loop, and then send one byte back to the unit.
        If Form2.ComboBox1.Text = "27-1" Or Form2.ComboBox1.Text = "27-2" Then

            ' The 10400-baud branches, from this one on, set no timer interval and do not assign
            ' char5 (except profile "49"), so both keep the values left by earlier runs.
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 7A "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-0 0-0-0-1  5 baud init sync "

            Thread.Sleep(300)
            ' The ten states here are on, on, off, on, off, off, off, off, on, off. Repeating
            ' break off keeps the line idle, so the four off calls in a row hold it idle for 800
            ' ms.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"

                End If
            End If
            ' This wait is shorter than the 1000 ms in the 9600-baud branches. Because received
            ' bytes stay buffered, a later reply is still read.
            Thread.Sleep(300)
            ' With the shorter wait, polling starts at 300 + 2000 + 300 = 2600 ms when the address
            ' is sent, 700 ms sooner than in the 9600-baud branches.
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)

            End While

            ' This read follows the sync loop directly, with no pause. The 50 ms sleep after it
            ' spaces the read from the byte written next.
            read_line_obd2("> ")
            Thread.Sleep(50)

            ' 112 is 0x70, the value shown in the log line below. It is sent only after the sync
            ' wait and the read that follows it.
            txbyte = 112

            ' The status this call returns is not stored in FT_Status.
            D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, txbyte, 1, 1)
            ' The 50 ms after the write leaves a gap before the log line and the next read, so
            ' that read starts at least 50 ms after the byte was queued.
            Thread.Sleep(50)
            TextBox7.Text = TextBox7.Text & vbCrLf & " T KW2\ 0x70"
            ' This read comes after the one-byte write, so any bytes the unit sends in reply to it
            ' are read here rather than in the first read.
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The identification request comes last, once the byte above has been sent and its
            ' answer read.
            read_trame_id()
        End If

        ' Profile "29" reads at 10400 baud and makes the same break calls as "27-1".
        If Form2.ComboBox1.Text = "29" Then

            ' This branch uses the same break calls and the same short 300 ms wait as "27-1". Only
            ' the logged address and the tail after the first read differ.
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 29 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-0 0-0-0-1  5 baud init sync "

            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"

                End If
            End If
            ' As in "27-1", polling starts 2600 ms after the idle period begins when the first
            ' break call succeeds.
            Thread.Sleep(300)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)


            End While

            read_line_obd2("> ")
            ' The two consecutive 50 ms sleeps make a 100 ms pause between the two reads, and no
            ' write is made between them in this branch.
            Thread.Sleep(50)
            Thread.Sleep(50)
            TextBox7.Text = TextBox7.Text & vbCrLf & " T KW2\ 0x70"
            read_line_obd2("> ")
            ' Profile "29" ends after this sleep, with no identification request.
            Thread.Sleep(50)
        End If
        ' Profile "31" makes the same break calls as profile "5". timer4 and Timer5 keep whatever
        ' intervals they already had.
        If Form2.ComboBox1.Text = "31" Then
            ' Profile "31" makes the same break calls as "5" and sets char5, but it does not touch
            ' the timer intervals.
            char5 = "00"
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 9600 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 9600)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-1-1-1 1-1-1-1  5 baud init sync "
            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            Thread.Sleep(1000)
            ' Get response 0x55 from ECU
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While

            Thread.Sleep(200)

            ' Profile "31" ends after this single read, as profile "5" does.
            read_line_obd2("> ")
        End If

        ' Profile "32" reads at 10400 baud and ends with its own identification request.
        If Form2.ComboBox1.Text = "32" Then
            ' This branch sets no timer interval and sends no byte after the sync wait.
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 51 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-1-1-1 0-1-0-1  5 baud init sync "

            Thread.Sleep(300)
            ' The ten states here are on, off, on, on, on, off, on, off, on, off.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"

                End If
            End If
            Thread.Sleep(300)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)


            End While

            read_line_obd2("> ")
            ' The two 50 ms sleeps together make a 100 ms pause between the first and second read.
            ' No byte is written in between.
            Thread.Sleep(50)
            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The string returned by read_trame_id_513150 is not kept, so nothing here reacts to
            ' whether identification worked. The whole branch sleeps 2750 ms when the address is
            ' sent.
            read_trame_id_513150()
        End If


        ' Profile "36" makes the same calls as "27-1", including the 0x70 byte and the
        ' identification request.
        If Form2.ComboBox1.Text = "36" Then
            ' "36" is tested in its own If, so choosing it runs only this copy, which makes the
            ' same calls as the "27-1" branch.
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 7A "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-0 0-0-0-1  5 baud init sync "

            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            ' The nine calls after the start bit are on, off, on, off, off, off, off, on, off, the
            ' same as in profile "27-1".
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"

                End If
            End If
            Thread.Sleep(300)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)


            End While

            read_line_obd2("> ")
            Thread.Sleep(50)

            txbyte = 112

            ' The write comes 50 ms after the first read, and the log line and second read follow
            ' after another 50 ms, just as in the "27-1" branch.
            D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, txbyte, 1, 1)
            Thread.Sleep(50)
            TextBox7.Text = TextBox7.Text & vbCrLf & " T KW2\ 0x70"
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The identification request runs last, after the two reads and all three 50 ms
            ' sleeps.
            read_trame_id()
        End If
        ' Profile "39" reads at 10400 baud and ends with its own identification request.
        If Form2.ComboBox1.Text = "39" Then


            ' This branch sends no byte after the sync wait and sets neither timer interval nor
            ' char5.
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 2F "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-0-0-0 1-0-1-1  5 baud init sync "

            Thread.Sleep(300)
            ' The ten states here are on, off, off, off, off, on, off, on, on, off. After the
            ' start bit, the four off calls hold the line idle for 800 ms.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"

                End If
            End If
            Thread.Sleep(300)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)


            End While

            read_line_obd2("> ")
            ' The two sleeps here add up to 100 ms before the second read, matching the spacing in
            ' profiles "29" and "32".
            Thread.Sleep(50)
            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' read_trame_id_2F_2180 is called with no arguments, and its result is not used. It
            ' runs last in this branch.
            read_trame_id_2F_2180()
        End If
        ' Profile "40" reads at 10400 baud and sends 0x70 after the sync wait, as "27-1" does, but
        ' without the log line or an identification request.
        If Form2.ComboBox1.Text = "40" Then
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 37 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-0-0-1 0-0-1-1 5baud init sync "
            Thread.Sleep(300)
            ' The ten states here are on, off, off, off, on, off, off, on, on, off.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then

                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"

                End If
            End If
            Thread.Sleep(300)

            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)


            End While

            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The byte is written 50 ms after the first read. No log line records it in this
            ' branch, so TextBox7 does not show that 0x70 went out.
            txbyte = 112

            D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, txbyte, 1, 1)
            Thread.Sleep(50)
            read_line_obd2("> ")
            ' Profile "40" ends after this sleep.
            Thread.Sleep(50)
        End If

        ' Profile "41" follows the same steps after the sync wait as profile "40".
        If Form2.ComboBox1.Text = "41" Then

            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 32 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-1 0-0-1-1  5 baud init sync "
            Thread.Sleep(300)
            ' The ten states here are on, on, off, on, on, off, off, on, on, off.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"

                End If
            End If
            Thread.Sleep(300)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)


            End While

            read_line_obd2("> ")
            Thread.Sleep(50)

            txbyte = 112

            ' As in "40", the write follows the first read after 50 ms, and the branch ends with
            ' one more read and a 50 ms sleep.
            D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, txbyte, 1, 1)
            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)
        End If

        ' Profiles "45-1" and "45-2" read at 10400 baud and end with their own identification
        ' request.
        If Form2.ComboBox1.Text = "45-1" Or Form2.ComboBox1.Text = "45-2" Then


            ' The text check covers both "45-1" and "45-2" in one condition, so the two selections
            ' run identical code.
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-0-0 1-0-1-0  5 baud init sync "
            Thread.Sleep(300)
            ' The ten states here are on, on, off, off, off, on, off, on, off, off. Ending with
            ' two off calls keeps the line idle for 400 ms of the address time, followed by the
            ' 300 ms wait.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                End If
            End If
            Thread.Sleep(300)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
            End While
            ' The read follows the sync loop directly, with no pause, as in the other 10400-baud
            ' branches.
            read_line_obd2("> ")
            Thread.Sleep(50)

            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The value returned by read_trame_id_ae50 is not stored. The branch ends once this
            ' call returns.
            read_trame_id_ae50()
        End If

        ' Profiles "47-1" and "47-2" make the same calls as "27-1".
        If Form2.ComboBox1.Text = "47-1" Or Form2.ComboBox1.Text = "47-2" Then


            ' "47-1" and "47-2" share one condition, and both run the same copy of the "27-1"
            ' steps.
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)

            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 7A "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-0-1-0 0-0-0-1  5 baud init sync "

            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"

                End If
            End If
            Thread.Sleep(300)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)


            End While

            read_line_obd2("> ")
            Thread.Sleep(50)

            txbyte = 112

            D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, txbyte, 1, 1)
            Thread.Sleep(50)
            TextBox7.Text = TextBox7.Text & vbCrLf & " T KW2\ 0x70"
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The identification request comes last here, as in "27-1", after the write and both
            ' reads.
            read_trame_id()
        End If
        ' Profile "49" wraps the whole 10400-baud init in a retry loop, so each pass sends the
        ' address again from the idle period onward.
        If Form2.ComboBox1.Text = "49" Then

            ' "00" is two characters long, which is under 30, so the loop below always runs at
            ' least once.
            char5 = "00"
            ' The whole init repeats until read_trame_id_2C3150 returns a string of at least 30
            ' characters, or after twenty passes.
            Do While Len(char5) < 30
                ' The rate is set again on every pass, and so is each log line, so a failed pass
                ' writes a full block of log lines for each retry.
                TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
                TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
                TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 2C "
                TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 1-1-0-0 1-0-1-1  5 baud init sync "
                Thread.Sleep(300)
                ' The ten states here are on, on, on, off, off, on, off, on, on, off. Because they
                ' sit inside the loop, the whole address is resent from its start bit on every
                ' pass.
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                If D2XX_Unit_NET.FT_Status = 0 Then
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                    Thread.Sleep(200)
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                    Thread.Sleep(200)
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                    Thread.Sleep(200)
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                    Thread.Sleep(200)
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                    Thread.Sleep(200)
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                    Thread.Sleep(200)
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                    Thread.Sleep(200)
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                    Thread.Sleep(200)
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                    Thread.Sleep(200)
                Else
                    If D2XX_Unit_NET.FT_Status <> 0 Then
                        TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"
                    End If
                End If
                Thread.Sleep(300)
                TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
                ' The wait state is reset on every pass, so a byte from the previous pass does not
                ' end this wait early.
                ticking = 0
                rxbyte = 255
                i7 = 0
                While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                    ticking = ticking + 1
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)
                End While
                ' Unlike the other 10400-baud branches, this one pauses 50 ms between the sync
                ' loop and the first read.
                Thread.Sleep(50)
                read_line_obd2("> ")
                Thread.Sleep(50)
                Thread.Sleep(50)
                read_line_obd2("> ")
                Thread.Sleep(50)
                ' This first call's return value is discarded, so only the second call, made right
                ' after it, decides whether the loop ends.
                read_trame_id_2C3150()
                ' The method is called twice on each pass, and only this second result decides
                ' whether the loop repeats.
                char5 = read_trame_id_2C3150()
                ' Each pass sleeps 300 + 2000 + 300 + 4 x 50 = 2800 ms when the address is sent.
                ' Twenty passes therefore add up to 56000 ms of sleeping on the calling thread,
                ' before any read time is counted.
                x = x + 1
                ' x is counted after the test value is stored. If the second call returns 40
                ' characters on the first pass, x becomes 1 and the Loop test ends the loop. If
                ' every pass returns 12 characters, the twentieth pass exits here.
                If x = 20 Then Exit Do
            Loop
        End If

        ' Profile "53" reads at 10400 baud and ends with its own identification request.
        If Form2.ComboBox1.Text = "53" Then


            ' This branch reads at 10400 baud, sets no timer interval and sends no byte after the
            ' sync wait.
            TextBox7.Text = TextBox7.Text & vbCrLf & "FTDI USB device set for 10400 baud"
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Bus idle for 300 mS"
            TextBox7.Text = TextBox7.Text & vbCrLf & "Address : 01 "
            TextBox7.Text = TextBox7.Text & vbCrLf & "K-line is to 1  > 0-1-1-1 1-1-1-1  5 baud init sync "

            Thread.Sleep(300)
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
            Thread.Sleep(200)
            ' The ten states here are on, off, then seven on calls, then off, which holds the line
            ' in break for 1400 ms without a change.
            If D2XX_Unit_NET.FT_Status = 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOn(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBreakOff(D2XX_Unit_NET.FT_Handle)
                Thread.Sleep(200)
            Else
                If D2XX_Unit_NET.FT_Status <> 0 Then
                    TextBox7.Text = TextBox7.Text & vbCrLf & "impossible to get K-line to 1"

                End If
            End If
            Thread.Sleep(300)
            TextBox7.Text = TextBox7.Text & vbCrLf & "Waiting for answer "
            ticking = 0
            rxbyte = 255
            i7 = 0
            While (((ticking < 100) And (rxbyte <> &H55)) And (i7 = 0))
                ticking = ticking + 1
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, rxbyte, 1, i7)


            End While

            read_line_obd2("> ")
            Thread.Sleep(50)
            ' The two 50 ms sleeps add up to 100 ms between the reads, the same spacing as in
            ' profiles "29", "32", "39" and "45-1".
            Thread.Sleep(50)
            read_line_obd2("> ")
            Thread.Sleep(50)
            ' read_trame_id_0151 runs last, and its result is not kept. After it returns,
            ' FT_Handle stays open and FT_Status holds the last status written in this branch.
            read_trame_id_0151()
        End If
    End Sub
End Class
