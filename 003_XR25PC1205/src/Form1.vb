''' <summary>
''' Polls a serial diagnostic link once per Timer1 tick. frameget opens device index 0 by its
''' description through the FT_ driver calls, sets the baud rate from Form2's checkboxes and combo
''' box, reads one fixed-length frame, shows it as hex, and closes the device again. The frame
''' length is looked up from Form2.TextBox7, and the last few bytes are checked for FF on every call
''' to find a slot that keeps holding FF. The counters and the FIRST flag are class fields, so this
''' detection carries over from tick to tick. Form1_Load only sets the window title.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Hex text of the last bytes of the latest frame: TFR1 is the final byte read, TFR2 and TFR3
    ''' are the two bytes before it, and TFR4 is the character after it.
    ''' </summary>
    Dim TFR1 As String = "00"
    Dim TFR2 As String = "00"
    Dim TFR3 As String = "00"
    Dim TFR4 As String = "00"
    ''' <summary>
    ''' Per-slot counts of frames in which that slot read FF. Once a count passes 10 it is held at
    ''' 10 and the other counts are cleared.
    ''' </summary>
    Dim tfr1count As Integer = 0
    Dim tfr2count As Integer = 0
    Dim tfr3count As Integer = 0
    Dim tfr4count As Integer = 0
    Dim position As Integer = 3
    Dim CHECK As String = "OK"
    ''' <summary>
    ''' Set when the read length is not the default 56, or once a slot has locked. While it is
    ''' False, every frame that starts FF 00 is shown.
    ''' </summary>
    Dim FIRST As Boolean = False

    Private Sub frameget()
        Dim Texts As String
        Dim Parameters As String
        Dim NumDevs As Integer
        Dim i As Integer = 1
        Dim z As Integer
        Dim x As Integer
        Dim Temp1 As String
        Dim EventMask As Integer
        Dim LineRead As String
        Dim Dummy_String As String = Chr(0)
        ' Failures before the open just exit. After the open, each failed step closes the handle
        ' before leaving, so no handle stays open between ticks.
        FT_Status = FT_GetNumberOfDevices(NumDevs, Dummy_String, &H80000000)
        If FT_Status <> FT_OK Then Exit Sub
        TextBox1.Text = NumDevs.ToString
        Form2.TextBox4.Text = TextBox1.Text
        'GET THE DEVICE SERIAL NUMBER
        Temp1 = Space(16)
        ' z is never assigned, so index 0 is queried for both the serial number and the
        ' description. Each string is cut at its first Chr(0).
        FT_Status = FT_GetDeviceString(z, Temp1, &H40000001)
        If FT_Status <> FT_OK Then Exit Sub
        FT_Serial_Number = Strings.Left(Temp1, InStr(1, Temp1, Chr(0)) - 1)
        TextBox2.Text = FT_Serial_Number
        Form2.TextBox5.Text = TextBox2.Text
        '         'GET THE DEVICE DESCRIPTION
        Temp1 = Space(64)
        FT_Status = FT_GetDeviceString(z, Temp1, &H40000002)
        If FT_Status <> FT_OK Then Exit Sub
        FT_Description = Strings.Left(Temp1, InStr(1, Temp1, Chr(0)) - 1)
        TextBox3.Text = FT_Description
        Form2.TextBox6.Text = TextBox3.Text
        ' Opens the device by the description just read, not by its index.
        FT_Status = FT_OpenByDescription(FT_Description, FT_OPEN_BY_DESCRIPTION, FT_Handle)
        If FT_Status <> FT_OK Then MsgBox("Failed to open device.") : Exit Sub
        FT_Status = FT_ResetDevice(FT_Handle)
        If FT_Status <> FT_OK Then FT_Close(FT_Handle) : Exit Sub
        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
        If FT_Status <> FT_OK Then FT_Close(FT_Handle) : Exit Sub
        ' The rate defaults to 62500, and later tests override earlier ones. For example, with
        ' CheckBox9 checked and ComboBox1 set to "22", the final rate is 10400.
        FT_Status = FT_SetBaudRate(FT_Handle, 62500)
        Form2.TextBox1.Text = "62K5,N,8,1"
        If Form2.CheckBox9.CheckState = CheckState.Checked Then 'MB MJ gearbox
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)
            Form2.TextBox1.Text = "9600,N,8,1"
            Me.Text = "Renault 12 pin con. 9600 baud   MB/MJ gearbox"
        End If
        If Form2.CheckBox13.CheckState = CheckState.Checked Then
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)
            Form2.TextBox1.Text = "9600,N,8,1"
            Me.Text = "Renault 12 pin con. 9600 baud   ABS Bendix"
        End If
        If FT_Status <> FT_OK Then FT_Close(FT_Handle) : Exit Sub

        If Form2.ComboBox1.Text = "2" Then
            FT_Status = FT_SetBaudRate(FT_Handle, 9600)
            Me.Text = "Renault 12 pin connector Speed cntrl"
            Form2.TextBox1.Text = "9600,N,8,1"
        End If
        If Form2.ComboBox1.Text = "22" Then 'WBX gearbox
            FT_Status = FT_SetBaudRate(FT_Handle, 10400)
            Me.Text = "Renault 12 pin connector  10400 baud"
            Form2.TextBox1.Text = "10K4,N,8,1"
        End If
        FT_Status = FT_SetDataCharacteristics(FT_Handle, FT_BITS_8, FT_STOP_BITS_1, FT_PARITY_NONE)
        If FT_Status <> FT_OK Then FT_Close(FT_Handle) : Exit Sub
        FT_Status = FT_SetFlowControl(FT_Handle, 0, 0, 0)
        If FT_Status <> FT_OK Then FT_Close(FT_Handle) : Exit Sub
        ' Read and write timeouts of 500 ms limit how long each tick can wait on the device.
        FT_Status = FT_SetTimeouts(FT_Handle, 500, 500)
        If FT_Status <> FT_OK Then FT_Close(FT_Handle) : Exit Sub
        FT_Status = FT_SetLatencyTimer(FT_Handle, 2)
        If FT_Status <> FT_OK Then FT_Close(FT_Handle) : Exit Sub

        For i = 1 To 2
            TextBox4.Text = i
        Next i

        Static j As Integer = 0
        Static l As Integer = 0
        LineRead = "--"
        '---------------------------------------------------------------------------------------------
        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, EventMask)
        ' The queue count from FT_GetStatus is overwritten. The frame length comes from the code
        ' in Form2.TextBox7, or 56 when no entry matches, and the test for 56 below relies on that
        ' default.
        FT_RxQ_Bytes = 56
        If Form2.TextBox7.Text = "13" Then FT_RxQ_Bytes = 55
        If Form2.TextBox7.Text = "02" Then FT_RxQ_Bytes = 25
        If Form2.TextBox7.Text = "03" Then FT_RxQ_Bytes = 25
        If Form2.TextBox7.Text = "04" Then FT_RxQ_Bytes = 27
        If Form2.TextBox7.Text = "10" Then FT_RxQ_Bytes = 34
        If Form2.TextBox7.Text = "12" Then FT_RxQ_Bytes = 34

        If Form2.TextBox7.Text = "30" Then FT_RxQ_Bytes = 27
        If Form2.TextBox7.Text = "31" Then FT_RxQ_Bytes = 27
        If Form2.TextBox7.Text = "42" Then FT_RxQ_Bytes = 27
        If Form2.TextBox7.Text = "50" Then FT_RxQ_Bytes = 34
        If Form2.TextBox7.Text = "72" Then FT_RxQ_Bytes = 35
        If Form2.TextBox7.Text = "73" Then FT_RxQ_Bytes = 38
        If Form2.TextBox7.Text = "33" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "34" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "45" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "74" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "78" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "15" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "3A" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "47" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "51" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "52" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "76" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "79" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "7A" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "7B" Then FT_RxQ_Bytes = 42
        If Form2.TextBox7.Text = "94" Then FT_RxQ_Bytes = 42
        '---------------------------------------------------------------------------------------------
        '12 pin CONNECTOR  62.5 k
        If Form2.TextBox7.Text = "01-54" Then FT_RxQ_Bytes = 55 'clio
        If Form2.TextBox7.Text = "01-82" Then FT_RxQ_Bytes = 55 'expert
        If Form2.TextBox7.Text = "01-83" Then FT_RxQ_Bytes = 55 'clio/91/92/93
        If Form2.TextBox7.Text = "01-85" Then FT_RxQ_Bytes = 55 'twingo
        If Form2.TextBox7.Text = "01-86" Then FT_RxQ_Bytes = 55 'megane
        If Form2.TextBox7.Text = "5B" Then FT_RxQ_Bytes = 42 'ABS
        If Form2.TextBox7.Text = "01-1A" Then FT_RxQ_Bytes = 45 'ABS
        If Form2.TextBox7.Text = "01-1B" Then FT_RxQ_Bytes = 45 'ABS
        If Form2.TextBox7.Text = "01-1C" Then FT_RxQ_Bytes = 55 'ABS
        If Form2.TextBox7.Text = "01-1D" Then FT_RxQ_Bytes = 55 'ABS
        If Form2.TextBox7.Text = "01-8A" Then FT_RxQ_Bytes = 45 'ABS
        If Form2.TextBox7.Text = "01-8A-50" Then FT_RxQ_Bytes = 55 'ABS
        If Form2.TextBox7.Text = "01-8A-51" Then FT_RxQ_Bytes = 55 'ABS
        If Form2.TextBox7.Text = "01-19" Then FT_RxQ_Bytes = 45 'MASTER

        ' Any length other than the default marks the frame format as known, which turns off the
        ' plain FF 00 display path below.
        If FT_RxQ_Bytes <> 56 Then FIRST = True

        ' The buffer is one character longer than the read count, and that extra character becomes
        ' the TFR4 slot.
        Texts = Space(FT_RxQ_Bytes + 1)
        FT_Status = FT_Read_String(FT_Handle, Texts, FT_RxQ_Bytes, x)
        If FT_Status <> FT_OK Then FT_Close(FT_Handle) : Exit Sub
        TextBox6.Text = x
        ' Each character becomes two hex digits and a space after the two-character "--" prefix,
        ' so byte k starts at position 3k.
        For i = 1 To Texts.Length
            Parameters = Hex(Asc(Mid$(Texts, i, 1)))
            If Parameters.Length = 1 Then Parameters = "0" + Parameters
            LineRead = LineRead & Parameters.ToString & " "
        Next i
        ' For N = 42 with Texts still 43 characters long, TFR1 starts at position 126 (byte 42),
        ' TFR2 at 123 (byte 41), TFR3 at 120 (byte 40), and TFR4 at 129 (the extra character 43).
        TFR4 = Mid$(LineRead, 3 + (FT_RxQ_Bytes * 2) + FT_RxQ_Bytes, 2)
        TFR1 = Mid$(LineRead, 0 + (FT_RxQ_Bytes * 2) + FT_RxQ_Bytes, 2)
        TFR2 = Mid$(LineRead, -3 + (FT_RxQ_Bytes * 2) + FT_RxQ_Bytes, 2)
        TFR3 = Mid$(LineRead, -6 + (FT_RxQ_Bytes * 2) + FT_RxQ_Bytes, 2)
        Parameters = "FF"

        Form2.TextBox8.Text = TFR1
        Form2.TextBox9.Text = TFR2
        Form2.TextBox10.Text = TFR3
        Form2.TextBox11.Text = TFR4

        ' Until a slot locks, the display test uses TFR3. A locked slot's byte replaces it below.
        Parameters = TFR3
        '-------------------
        If TFR1 = "FF" Then tfr1count = tfr1count + 1
        If TFR2 = "FF" Then tfr2count = tfr2count + 1
        If TFR3 = "FF" Then tfr3count = tfr3count + 1
        If TFR4 = "FF" Then tfr4count = tfr4count + 1
        '----------------------------
        If tfr1count > 10 Then
            position = 1
            tfr2count = 0
            tfr3count = 0
            tfr4count = 0
            Parameters = TFR1
            tfr1count = 10
            FIRST = True
        End If
        If tfr2count > 10 Then
            position = 2
            tfr1count = 0
            tfr3count = 0
            tfr4count = 0
            Parameters = TFR2
            tfr2count = 10
            FIRST = True
        End If
        If tfr3count > 10 Then
            position = 3
            tfr1count = 0
            tfr2count = 0
            tfr4count = 0
            Parameters = TFR3
            tfr3count = 10
            FIRST = True
        End If
        If tfr4count > 10 Then
            position = 4
            tfr1count = 0
            tfr2count = 0
            tfr3count = 0
            Parameters = TFR4
            tfr4count = 10
            FIRST = True
        End If
        ' A count of exactly 9, one FF short of locking, checks CheckBox12. Nothing here unchecks
        ' it.
        If tfr1count = 9 Or tfr2count = 9 Or tfr3count = 9 Or tfr4count = 9 Then
            Form2.CheckBox12.CheckState = CheckState.Checked
        End If

        TextBox6.Text = x

        ' Positions 3 to 7 hold the first two bytes. The frame is shown when it starts FF 00 and
        ' the chosen slot reads FF.
        If Mid$(LineRead, 3, 5) = "FF 00" And Parameters = "FF" Then
            Form2.TextBox2.Text = LineRead
            Form2.TextBox19.Text = LineRead
        End If
        ' Before any lock, with the default length of 56, a frame starting FF 00 is shown whatever
        ' its trailing bytes are.
        If Mid$(LineRead, 3, 5) = "FF 00" And FIRST = False Then
            Form2.TextBox2.Text = LineRead
            Form2.TextBox19.Text = LineRead
        End If
        '         'Close Port
        FT_Status = FT_Close(FT_Handle)
        If FT_Status <> FT_OK Then Exit Sub
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title follows the baud choices in frameget. The 10400 title for ComboBox1 "22"
        ' appears only when frameget first runs.
        Me.Text = "Renault 12 pin conn. 62500 baud  Fenix/Renix ECU"
        If Form2.CheckBox9.CheckState = CheckState.Checked Then 'MB MJ gearbox
            Me.Text = "Renault 12 pin conn. 9600 baud MB/MJ gearbox"
        End If
        If Form2.CheckBox13.CheckState = CheckState.Checked Then
            Me.Text = "Renault 12 pin conn. 9600 baud ABS Bendix"
        End If
        If Form2.ComboBox1.Text = "2" Then
            Me.Text = "Renault 12 pin conn. 9600 baud SPEED cntrl"
        End If
    End Sub

    ''' <summary>
    ''' Each tick runs a full open, configure, read and close cycle, so the timer interval sets the
    ''' polling rate.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        frameget()
    End Sub

End Class
