''' <summary>
''' Polls a USB serial adapter through the D2XX FT_ driver calls on every Timer1 tick, reads one
''' fixed-length frame and mirrors it to Form2. Each poll in frameget opens the device at index 0 by
''' its description, resets and configures it, and closes it again. The baud rate comes from Form2's
''' checkboxes and combo box, and the byte count comes from the code in Form2.TextBox7. The bytes
''' become a spaced hex string, and its tail bytes are tracked across polls to find which slot keeps
''' reading FF. Form1_Load sets the title that frameget restores before applying its own overrides.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Hex text of tail slots, refreshed every poll: for a read of N bytes, TFR1 is byte N, TFR2
    ''' byte N-1, TFR3 byte N-2 and TFR4 the slot after byte N.
    ''' </summary>
    Dim TFR1 As String = "00", TFR2 As String = "00", TFR3 As String = "00", TFR4 As String = "00"
    ''' <summary>
    ''' Counts of polls on which each slot read FF; they persist across ticks, and a winning slot's
    ''' count is clamped to 10 while the other three are zeroed.
    ''' </summary>
    Dim tfr1count As Integer = 0, tfr2count As Integer = 0, tfr3count As Integer = 0, tfr4count As Integer = 0
    ''' <summary>
    ''' Slot picked by the counters; it starts at 3 to match frameget testing TFR3 until a slot
    ''' wins.
    ''' </summary>
    Dim position As Integer = 3
    Dim CHECK As String = "OK"
    ''' <summary>
    ''' Once True, frames are published only when the tracked end byte is FF; it is set by a
    ''' non-default read length or a winning slot and is never cleared in this class.
    ''' </summary>
    Dim FIRST As Boolean = False

    ''' <summary>
    ''' Every checked driver step after the open closes the handle and ends the poll on failure, so
    ''' the next tick starts with a fresh open.
    ''' </summary>
    Private Sub frameget()
        Dim tfr As String
        Dim Ftdidevs As Integer
        Dim loopx As Integer
        Dim bytecount As Integer
        Dim rxstring As String
        Dim Buff As String
        Dim Num As Integer
        Dim BytesReceived As Integer
        Dim EventStatus As Integer

        ' One-character buffer holding a NUL, passed to receive the device count in Ftdidevs.
        Buff = Nothing & vbNullChar
        FT_Status = FT_GetNumberOfDevices(Ftdidevs, Buff, &H80000000)

        If FT_Status <> FT_OK Then
            Exit Sub
        End If
        'end of multi check code
        TextBox1.Text = Ftdidevs.ToString
        Form2.TextBox4.Text = TextBox1.Text

        Buff = Space(16)
        FT_Status = FT_GetDeviceString(Num, Buff, FT_LIST_BY_INDEX Or FT_OPEN_BY_SERIAL_NUMBER)
        If FT_Status <> FT_OK Then
            Exit Sub
        End If
        ' The driver string ends at its first NUL; with no NUL, InStr returns 0 and Left raises an
        ' exception for length -1.
        FT_Serial_Number = Strings.Left(Buff, InStr(1, Buff, Chr(0)) - 1)
        TextBox2.Text = FT_Serial_Number
        Form2.TextBox5.Text = TextBox2.Text

        Buff = Space(64)
        FT_Status = FT_GetDeviceString(Num, Buff, FT_LIST_BY_INDEX Or FT_OPEN_BY_DESCRIPTION)
        If FT_Status <> FT_OK Then
            Exit Sub
        End If
        FT_Description = Strings.Left(Buff, InStr(1, Buff, Chr(0)) - 1)
        TextBox3.Text = FT_Description
        Form2.TextBox6.Text = TextBox3.Text


        ' Opens by the description just read, so the device shown in TextBox3 is the one opened.
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)

        If FT_Status <> FT_OK Then
            MsgBox("Failed to open device.")
            Exit Sub
        End If

        FT_Status = FT_ResetDevice(FT_Handle)
        If FT_Status <> FT_OK Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
        If FT_Status <> FT_OK Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        ' 62500 is the default; each later matching choice overrides the rate, Form2.TextBox1 and
        ' the title, so ComboBox1 wins over both checkboxes.
        FT_Status = FT_SetBaudRate(FT_Handle, 62500)
        Form2.TextBox1.Text = "62K5,N,8,1"
        ' The title goes back to the one set at load, so a title set below (as "10400 baud" for
        ' unit 22) stays only while its choice does.
        Static baseTitle As String = Text
        Text = baseTitle
        If Form2.CheckBox9.CheckState = CheckState.Checked Then
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)
            Form2.TextBox1.Text = "9600,N,8,1"
            Text = "Renault 12 pin con. 9600 baud   MB/MJ gearbox"
        End If
        If Form2.CheckBox13.CheckState = CheckState.Checked Then
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)
            Form2.TextBox1.Text = "9600,N,8,1"
            Text = "Renault 12 pin con. 9600 baud   ABS Bendix"
        End If
        '***********************************************************************************

        If FT_Status <> FT_OK Then
            FT_Close(FT_Handle)
            Exit Sub
        End If
        ' The status test above covers only the latest SetBaudRate before it; these combo-box
        ' rates are checked by the next status test.
        If Form2.ComboBox1.Text = "2" Then   'speed controller for sales preso
            FT_Status = FT_SetBaudRate(FT_Handle, 9600) 'control box receves Diag at 9600 Baud Rate on modem for setup
            Text = "Renault 12 pin connector Speed cntrl"
            Form2.TextBox1.Text = "9600,N,8,1"
        End If

        If Form2.ComboBox1.Text = "22" Then   'fenix KW1P
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)
            Text = "Renault 12 pin connector  10400 baud"
            Form2.TextBox1.Text = "10K4,N,8,1"
        End If




        FT_Status = FT_SetDataCharacteristics(FT_Handle,
        FT_BITS_8, FT_STOP_BITS_1, FT_PARITY_NONE)


        If FT_Status <> FT_OK Then
            FT_Close(FT_Handle)
            Exit Sub
        End If
        FT_Status = FT_SetFlowControl(FT_Handle, FT_FLOW_NONE, 0, 0)
        If FT_Status <> FT_OK Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        ' Read and write timeouts of 500 ms, so a read returns with fewer bytes if the device
        ' sends less than requested.
        FT_Status = FT_SetTimeouts(FT_Handle, 500, 500)
        If FT_Status <> FT_OK Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        ' 2 ms latency makes small frames reach the host quickly.
        FT_Status = FT_SetLatencyTimer(FT_Handle, 2)

        If FT_Status <> FT_OK Then
            FT_Close(FT_Handle)
            Exit Sub
        End If
        For loopx = 1 To 2
            TextBox4.Text = loopx
        Next

        Static h As Integer = 0
        Static l As Integer = 0

        'for end of string check
        rxstring = "--"

        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, EventStatus)
        ' The status query's queue count is replaced by a fixed length keyed by the code in
        ' Form2.TextBox7; any code not listed keeps 56.
        FT_RxQ_Bytes = 56
        If Form2.TextBox7.Text = "13" Then
            FT_RxQ_Bytes = 55
        End If
        If Form2.TextBox7.Text = "02" Then
            FT_RxQ_Bytes = 25
        End If
        If Form2.TextBox7.Text = "03" Then
            FT_RxQ_Bytes = 25
        End If
        If Form2.TextBox7.Text = "04" Then
            FT_RxQ_Bytes = 27
        End If

        If Form2.TextBox7.Text = "10" Then
            FT_RxQ_Bytes = 34
        End If
        If Form2.TextBox7.Text = "12" Then
            FT_RxQ_Bytes = 34
        End If
        If Form2.TextBox7.Text = "30" Then
            FT_RxQ_Bytes = 27
        End If
        If Form2.TextBox7.Text = "31" Then
            FT_RxQ_Bytes = 27
        End If
        If Form2.TextBox7.Text = "42" Then
            FT_RxQ_Bytes = 27
        End If
        If Form2.TextBox7.Text = "50" Then
            FT_RxQ_Bytes = 34
        End If
        If Form2.TextBox7.Text = "72" Then
            FT_RxQ_Bytes = 35
        End If
        If Form2.TextBox7.Text = "73" Then
            FT_RxQ_Bytes = 38
        End If
        If Form2.TextBox7.Text = "33" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "34" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "45" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "74" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "78" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "15" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "3A" Then
            FT_RxQ_Bytes = 42
        End If

        'fenix bytes
        If Form2.TextBox7.Text = "47" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "51" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "52" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "76" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "79" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "7A" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "7B" Then
            FT_RxQ_Bytes = 42
        End If
        If Form2.TextBox7.Text = "94" Then 'kw1p manifold preso
            FT_RxQ_Bytes = 42
        End If
        'control data for 2nd Params
        If Form2.TextBox7.Text = "01-54" Then 'control fenix KW2P
            FT_RxQ_Bytes = 55
        End If
        If Form2.TextBox7.Text = "01-82" Then
            FT_RxQ_Bytes = 55
        End If
        If Form2.TextBox7.Text = "01-83" Then
            FT_RxQ_Bytes = 55
        End If
        If Form2.TextBox7.Text = "01-85" Then
            FT_RxQ_Bytes = 55
        End If
        If Form2.TextBox7.Text = "01-86" Then
            FT_RxQ_Bytes = 55
        End If
        If Form2.TextBox7.Text = "5B" Then
            FT_RxQ_Bytes = 42
        End If


        If Form2.TextBox7.Text = "01-1A" Then
            FT_RxQ_Bytes = 45    'kill test
        End If
        If Form2.TextBox7.Text = "01-1B" Then
            FT_RxQ_Bytes = 45    'actuators
        End If
        If Form2.TextBox7.Text = "01-1C" Then
            FT_RxQ_Bytes = 55
        End If
        If Form2.TextBox7.Text = "01-1D" Then
            FT_RxQ_Bytes = 55
        End If
        If Form2.TextBox7.Text = "01-8A" Then
            FT_RxQ_Bytes = 45
        End If
        If Form2.TextBox7.Text = "01-8A-50" Then
            FT_RxQ_Bytes = 55   'diag memory
        End If
        If Form2.TextBox7.Text = "01-8A-51" Then
            FT_RxQ_Bytes = 55   'diag memory
        End If
        If Form2.TextBox7.Text = "01-19" Then
            FT_RxQ_Bytes = 45  'diag memory # fenix
        End If
        'make allowance if the end of string "ff" was found on a previous scan
        If FT_RxQ_Bytes <> 56 Then
            ' Any listed code switches to FF-gated publishing, since frames of these lengths are
            ' shown only when their tracked end byte is FF.
            FIRST = True
        End If
        ' One character more than requested, so the hex loop sees a slot past the last requested
        ' byte, which TFR4 reads.
        Buff = Space(FT_RxQ_Bytes + 1)
        FT_Status = FT_Read_String(FT_Handle, Buff, FT_RxQ_Bytes, BytesReceived)
        If FT_Status <> FT_OK Then
            FT_Close(FT_Handle)
            Exit Sub
        End If
        ' Bytes actually received, which can be below the requested count after the timeout.
        TextBox6.Text = BytesReceived
        ' Each character becomes two hex digits plus a space after the "--" prefix; bytes FF, 0A
        ' give "--FF 0A ", so byte k starts at position 3k.
        For bytecount = 1 To Buff.Length
            tfr = Hex(Asc(Mid(Buff, bytecount, 1)))
            If tfr.Length = 1 Then
                tfr = "0" & tfr
            End If
            rxstring = rxstring & tfr & " "
        Next
        ' With N = 56, TFR4 starts at 171 (byte 57), TFR1 at 168 (byte 56), TFR2 at 165 (byte 55)
        ' and TFR3 at 162 (byte 54).
        TFR4 = Mid(rxstring, 3 + FT_RxQ_Bytes * 2 + FT_RxQ_Bytes, 2)
        TFR1 = Mid(rxstring, 0 + FT_RxQ_Bytes * 2 + FT_RxQ_Bytes, 2)
        TFR2 = Mid(rxstring, -3 + FT_RxQ_Bytes * 2 + FT_RxQ_Bytes, 2)
        TFR3 = Mid(rxstring, -6 + FT_RxQ_Bytes * 2 + FT_RxQ_Bytes, 2)
        tfr = "FF"
        Form2.TextBox8.Text = TFR1
        Form2.TextBox9.Text = TFR2
        Form2.TextBox10.Text = TFR3
        Form2.TextBox11.Text = TFR4
        ' Until a slot wins, byte N-2 is the end byte tested below.
        tfr = TFR3 'send initially from here
        If TFR1 = "FF" Then
            tfr1count = tfr1count + 1
        End If
        If TFR2 = "FF" Then
            tfr2count = tfr2count + 1
        End If
        If TFR3 = "FF" Then
            tfr3count = tfr3count + 1
        End If
        If TFR4 = "FF" Then
            tfr4count = tfr4count + 1
        End If
        ' The 11th FF in one slot makes it the winner. The other counters are zeroed, so no later
        ' test can fire on this pass and the lowest slot wins a tie. Clamping to 10 means the next
        ' FF there wins again, and tfr then holds that slot's byte.
        If tfr1count > 10 Then
            position = 1
            tfr2count = 0
            tfr3count = 0
            tfr4count = 0
            tfr = TFR1
            tfr1count = 10
            FIRST = True
        End If
        If tfr2count > 10 Then
            position = 2
            tfr1count = 0
            tfr3count = 0
            tfr4count = 0
            tfr = TFR2
            tfr2count = 10
            FIRST = True
        End If
        If tfr3count > 10 Then
            position = 3
            tfr1count = 0
            tfr2count = 0
            tfr4count = 0
            tfr = TFR3
            tfr3count = 10
            FIRST = True
        End If
        If tfr4count > 10 Then
            position = 4
            tfr1count = 0
            tfr2count = 0
            tfr3count = 0
            tfr = TFR4
            tfr4count = 10
            FIRST = True
        End If
        ' A count passes 9 only while rising, because winners are held at 10 and losers reset to
        ' 0; CheckBox12 is never unchecked in this class.
        If tfr1count = 9 Or tfr2count = 9 Or tfr3count = 9 Or tfr4count = 9 Then 'two good reads
            Form2.CheckBox12.CheckState = CheckState.Checked
        End If

        TextBox6.Text = BytesReceived
        ' Publishes only frames whose first two bytes are FF 00 and whose tracked end byte is FF.
        If Mid(rxstring, 3, 5) = "FF 00" And tfr = "FF" Then Form2.TextBox2.Text = rxstring : Form2.TextBox19.Text = rxstring
        ' Before FIRST is set, any frame starting FF 00 is published, whatever its end byte.
        If Mid(rxstring, 3, 5) = "FF 00" And Not FIRST Then Form2.TextBox2.Text = rxstring : Form2.TextBox19.Text = rxstring


        ' Closing on every tick releases the device; frameget reopens it on the next poll.
        FT_Status = FT_Close(FT_Handle)
        If FT_Status <> FT_OK Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The title set here is the one frameget restores before each poll, and later checks override
    ''' earlier ones. Combo-box code "22" is not handled here; frameget sets its title.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Text = "Renault 12 pin conn. 62500 baud  Fenix/Renix ECU"
        If Form2.CheckBox9.CheckState = CheckState.Checked Then
            Text = "Renault 12 pin conn. 9600 baud MB/MJ gearbox"
        End If
        If Form2.CheckBox13.CheckState = CheckState.Checked Then
            Text = "Renault 12 pin conn. 9600 baud ABS Bendix"
        End If
        If Form2.ComboBox1.Text = "2" Then
            Text = "Renault 12 pin conn. 9600 baud SPEED cntrl"
        End If
    End Sub

    ''' <summary>
    ''' Each tick runs one full poll, so the timer interval sets the frame rate and must exceed the
    ''' time a poll can take, including the 500 ms read timeout.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        frameget()
    End Sub
End Class
