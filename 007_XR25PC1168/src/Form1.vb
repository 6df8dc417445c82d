' Polls a serial adapter through the D2XX driver on every tick of Timer1. Each call of frameget
' finds and opens the device, resets and configures the line, reads one fixed-length block and
' closes the handle again. The read length comes from the code in Form2.TextBox7, and the bytes
' are turned into a space-separated hex string. Device details, line settings and the hex frame
' are written to this form and to Form2's default instance. The class fields keep their values
' between ticks, so some state carries from one frame to the next.
#Region "Imports"
Imports System.Threading
#End Region

Public Class Form1
    ''' <summary>
    ''' TFR1 and TFR2 take two hex pairs cut from a 56-byte frame. When a shorter frame is read they
    ''' keep their previous values, starting from "00".
    ''' </summary>
    Dim TFR1 As String = "00"
    Dim TFR2 As String = "00"
    Dim TFR3 As String = "00"
    ''' <summary>
    ''' Set True by the first read whose requested length is not 56; nothing in this class sets it
    ''' back to False.
    ''' </summary>
    Dim FIRST As Boolean = False

    ''' <summary>
    ''' Runs the whole open, configure, read and close cycle once. Every failing driver call exits
    ''' early, and any failure after the device is opened closes the handle before exiting.
    ''' </summary>
    Private Sub frameget()
        'low level VB.NET function calls for the DLL
        '_____________________________________________________________________
        Dim FT_Device_Count As Integer
        ' Never assigned, so it stays 0 and the serial number and description queries below
        ' address the device at index 0.
        Dim FT_Device_Position As Integer
        Dim FT_Total_Bytes_Read As Integer
        Dim I As Integer
        Dim Rettext As String

        '_____________________________________________________________________

        Dim FT_Event_Status As Integer
        '_____________________________________________________________________

        Dim Asc_String As String
        Dim Nul_String As String = vbNullChar
        ' Open the first device.
        ' Use FT_OpenByDescription if you want to use the device description to identify the device.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_GetNumberOfDevices(FT_Device_Count, Nul_String, &H80000000)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            Exit Sub
        End If

        ' The count and the device strings are copied into Form2 as well, so both forms show the
        ' same values.
        TextBox1.Text = (FT_Device_Count.ToString)
        Form2.TextBox4.Text = Me.TextBox1.Text


        ' Get the serial number of the device.
        Asc_String = Space(16)
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_GetDeviceString(FT_Device_Position, Asc_String, &H40000001)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            Exit Sub
        End If

        ' Keeps only the characters before the first null that the driver writes into the
        ' space-filled buffer.
        D2XX_Unit_NET.FT_Serial_Number = Microsoft.VisualBasic.Left(Asc_String, InStr(1, Asc_String, Chr(0), CompareMethod.Binary) - 1)
        TextBox2.Text = D2XX_Unit_NET.FT_Serial_Number
        Form2.TextBox5.Text = Me.TextBox2.Text

        ' Get the device description.
        ' Note that if 2 devices had the same description you could use FT_OpenByDescription to return
        ' the one you are looking for. 
        Asc_String = Space(64)
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_GetDeviceString(FT_Device_Position, Asc_String, &H40000002)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            Exit Sub
        End If

        D2XX_Unit_NET.FT_Description = Microsoft.VisualBasic.Left(Asc_String, InStr(1, Asc_String, Chr(0), CompareMethod.Binary) - 1)
        TextBox3.Text = D2XX_Unit_NET.FT_Description
        Form2.TextBox6.Text = Me.TextBox3.Text

        ' Open the device based on the description.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_OpenByDescription(D2XX_Unit_NET.FT_Description, D2XX_Unit_NET.FT_OPEN_BY_DESCRIPTION, D2XX_Unit_NET.FT_Handle)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            MsgBox("Failed to open device.")
            Exit Sub
        End If

        ' Reset the device before use.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_ResetDevice(D2XX_Unit_NET.FT_Handle)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        ' Purging both queues discards bytes left from earlier traffic, so the read below starts
        ' on fresh data.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Purge(D2XX_Unit_NET.FT_Handle, D2XX_Unit_NET.FT_PURGE_RX Or D2XX_Unit_NET.FT_PURGE_TX)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        'using standard diagnostic baud rate for the device
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 62500)
        Form2.TextBox1.Text = "62K5,N,8,1"

        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        ' Static, so the title is captured only the first time this line runs and is restored
        ' whenever the selection is not "22".
        Static baseTitle As String = Me.Text
        ' Selecting "22" in Form2.ComboBox1 replaces the 62500 baud set above with 10400 and
        ' updates the title and the line-settings text to match.
        If Form2.ComboBox1.Text = "22" Then
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetBaudRate(D2XX_Unit_NET.FT_Handle, 10400)
            Me.Text = "Renault 12 pin connector  10400 baud"
            Form2.TextBox1.Text = "10K4,N,8,1"
        Else
            Me.Text = baseTitle
        End If

        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetDataCharacteristics(D2XX_Unit_NET.FT_Handle, D2XX_Unit_NET.FT_BITS_8, D2XX_Unit_NET.FT_STOP_BITS_1, D2XX_Unit_NET.FT_PARITY_NONE)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        ' Turn off hardware (RTS/CTS) flow control.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetFlowControl(D2XX_Unit_NET.FT_Handle, D2XX_Unit_NET.FT_FLOW_NONE, Nothing, Nothing)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        ' Set read and write timeouts of 500 mS.
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetTimeouts(D2XX_Unit_NET.FT_Handle, 500, 500)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        ' Set the latency timer (Default is 16mS).
        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_SetLatencyTimer(D2XX_Unit_NET.FT_Handle, 2)
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            FT_Close(FT_Handle)
            Exit Sub
        End If


        '--------------------------------------------------------------
        '                                                      start loop
        '--------------------------------------------------------------
        For gg = 1 To 2
            TextBox4.Text = gg
        Next

        Static wait As Integer = 0
        Static wait0 As Integer = 0
        Dim out As String = "--"


        FT_GetStatus(FT_Handle, FT_RxQ_Bytes, FT_TxQ_Bytes, FT_Event_Status)


        ' The receive count from the status query is replaced by a fixed request length. It is 56
        ' by default, or the value listed for the code in Form2.TextBox7: "13" gives 52 and
        ' "01-1C" gives 54. Each code appears once, so at most one line matches.
        FT_RxQ_Bytes = 56

        If Form2.TextBox7.Text = "13" Then FT_RxQ_Bytes = 52

        If Form2.TextBox7.Text = "02" Then FT_RxQ_Bytes = 24
        If Form2.TextBox7.Text = "03" Then FT_RxQ_Bytes = 24
        If Form2.TextBox7.Text = "04" Then FT_RxQ_Bytes = 26
        If Form2.TextBox7.Text = "10" Then FT_RxQ_Bytes = 33
        If Form2.TextBox7.Text = "12" Then FT_RxQ_Bytes = 33
        If Form2.TextBox7.Text = "30" Then FT_RxQ_Bytes = 26
        If Form2.TextBox7.Text = "31" Then FT_RxQ_Bytes = 26
        If Form2.TextBox7.Text = "42" Then FT_RxQ_Bytes = 26
        If Form2.TextBox7.Text = "50" Then FT_RxQ_Bytes = 33
        If Form2.TextBox7.Text = "72" Then FT_RxQ_Bytes = 34
        If Form2.TextBox7.Text = "73" Then FT_RxQ_Bytes = 37
        If Form2.TextBox7.Text = "33" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "34" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "45" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "74" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "78" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "15" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "3A" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "47" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "51" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "52" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "76" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "79" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "7A" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "7B" Then FT_RxQ_Bytes = 41
        If Form2.TextBox7.Text = "94" Then FT_RxQ_Bytes = 41


        If Form2.TextBox7.Text = "01-54" Then FT_RxQ_Bytes = 54
        If Form2.TextBox7.Text = "01-82" Then FT_RxQ_Bytes = 54
        If Form2.TextBox7.Text = "01-83" Then FT_RxQ_Bytes = 54
        If Form2.TextBox7.Text = "01-85" Then FT_RxQ_Bytes = 54
        If Form2.TextBox7.Text = "01-86" Then FT_RxQ_Bytes = 54

        If Form2.TextBox7.Text = "5B" Then FT_RxQ_Bytes = 41

        If Form2.TextBox7.Text = "01-1A" Then FT_RxQ_Bytes = 44
        If Form2.TextBox7.Text = "01-1B" Then FT_RxQ_Bytes = 44
        If Form2.TextBox7.Text = "01-1C" Then FT_RxQ_Bytes = 54
        If Form2.TextBox7.Text = "01-1D" Then FT_RxQ_Bytes = 54


        If Form2.TextBox7.Text = "01-8A" Then FT_RxQ_Bytes = 44
        If Form2.TextBox7.Text = "01-19" Then FT_RxQ_Bytes = 44


        ' Every code in the table maps to a length other than 56, so any recognised code latches
        ' FIRST.
        If FT_RxQ_Bytes <> 56 Then FIRST = True


        ' The buffer is one character longer than the requested count, and the loop below converts
        ' only the bytes actually read.
        Asc_String = Space(FT_RxQ_Bytes + 1)


        ' With the 500 ms read timeout, the read can return fewer bytes than requested if the
        ' frame is late. FT_Total_Bytes_Read, not the requested count, drives the conversion
        ' below.
        FT_Status = FT_Read_String(FT_Handle, Asc_String, FT_RxQ_Bytes, FT_Total_Bytes_Read)


        If (FT_Status <> FT_OK) Then
            FT_Close(FT_Handle)
            Exit Sub
        End If

        TextBox6.Text = FT_Total_Bytes_Read

        ' Each byte becomes two hex digits and a space after the "--" prefix, so bytes FF 00 1A
        ' give "--FF 00 1A ".
        For I = 1 To FT_Total_Bytes_Read

            Rettext = Hex(Asc(Mid(Asc_String, I, 1)))

            ' Hex drops the leading zero, so the value 10 arrives as "A" and is padded to "0A".
            If Rettext.Length = 1 Then

                Rettext = "0" + Rettext

            End If

            out = out + Rettext.ToString + " "
        Next


        ' Only the default 56-byte request reaches this. Byte k starts at position 3k of out, so
        ' the formulas give positions 3n-6 and 3n-3. For n = 56 these are 162 and 165, which are
        ' bytes 54 and 55. If fewer bytes were read, Mid returns a shorter or empty string.
        If FT_RxQ_Bytes > 55 Then
            TFR1 = Mid(out, (-5 + FT_RxQ_Bytes * 2) + (FT_RxQ_Bytes - 1), 2)
            TFR2 = Mid(out, (-2 + FT_RxQ_Bytes * 2) + (FT_RxQ_Bytes - 1), 2)
        End If
        TextBox6.Text = FT_Total_Bytes_Read

        ' Mid(out, 3, 5) covers the first two bytes, so the frame is shown in Form2 only when it
        ' starts with FF 00. Otherwise Form2.TextBox2 keeps the previous frame.
        If Mid(out, 3, 5) = "FF 00" Then


            If FIRST = False Then
                Form2.TextBox2.Text = out

            ElseIf FIRST = True Then
                Form2.TextBox2.Text = out

            End If


        End If


        '---------------------------------------------------- 

        ' Close the device.
        FT_Status = FT_Close(FT_Handle)
        ' The device is closed after every read, so each timer tick opens it afresh.
        If (D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK) Then
            Exit Sub
        End If


    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick runs a full cycle on the UI thread. A read that waits out its 500 ms timeout
        ' holds the form for that long.
        frameget()
    End Sub

   
End Class
