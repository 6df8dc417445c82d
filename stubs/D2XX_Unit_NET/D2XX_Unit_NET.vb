' Stand-in for the FTDI D2XX driver module (D2XX_Unit_NET) and for the FTDI USB interface and the
' car's unit behind it. It reports one device. What the program reads is the bytes of the stream
' file named by the environment variable FTDI_STREAM: hex text, one answer per line ('#' starts a
' comment), read in order and repeated when it ends, from the line after a line "# repeat" where
' there is one. When the program has written bytes since its last read, the answer is the first
' line, from the current one on in that order (a half-read one from its start), that begins with
' exactly those bytes, as a K-line unit echoes a request before its answer; where none does, reading
' goes on in order. A line "# unit XX" makes it the unit at address XX (hex): once a 5-baud wake-up
' (start bit, eight bits least significant first, stop bit, sent as break on = line low) has
' named another address, reads return nothing until XX is woken. The rest of the current line is what
' FT_GetStatus reports as waiting, and what a purge of the receive queue drops once the line is
' begun. With no stream named, reads return nothing, as an unplugged car would. Every byte written,
' baud rate and break on/off is appended as text to the log file named by FTDI_LOG (ftdi.log in
' the working folder when unset).
Imports System.Collections.Generic
Imports System.IO

Namespace Global
Public Module D2XX_Unit_NET
    Public Const FT_OK As Integer = 0
    Private Const FT_DEVICE_NOT_OPENED As Integer = 3
    Public Const FT_LIST_BY_INDEX As Integer = &H40000000
    Public Const FT_OPEN_BY_SERIAL_NUMBER As Integer = 1
    Public Const FT_OPEN_BY_DESCRIPTION As Integer = 2
    Public Const FT_PURGE_RX As Integer = 1
    Public Const FT_PURGE_TX As Integer = 2
    Public Const FT_BITS_8 As Byte = 8
    Public Const FT_STOP_BITS_1 As Byte = 0
    Public Const FT_PARITY_NONE As Byte = 0
    Public Const FT_FLOW_NONE As Short = 0

    Private Const DeviceSerialNumber As String = "FTSTAND1"
    Private Const DeviceDescription As String = "FT232R USB UART"

    Public FT_Status As Integer
    Public FT_Handle As Integer
    Public FT_RxQ_Bytes As Integer
    Public FT_TxQ_Bytes As Integer
    Public FT_Serial_Number As String = ""
    Public FT_Description As String = ""

    Private streamPath As String
    Private lines As New List(Of Byte())
    Private lineIndex As Integer
    Private linePosition As Integer
    Private repeatFrom As Integer
    Private unitAddress As Integer
    Private wokenAddress As Integer
    Private ReadOnly breaks As New List(Of Boolean)
    Private ReadOnly written As New List(Of Byte)
    Private opened As Boolean

    ''' <summary>Loads the stream file again when FTDI_STREAM names another file.</summary>
    Private Sub LoadStream()
        Dim path = Environment.GetEnvironmentVariable("FTDI_STREAM")
        If path = streamPath Then Return
        streamPath = path
        lines = New List(Of Byte())
        lineIndex = 0
        linePosition = 0
        repeatFrom = 0
        unitAddress = -1
        wokenAddress = -1
        If String.IsNullOrEmpty(path) OrElse Not File.Exists(path) Then Return
        For Each line In File.ReadAllLines(path)
            Dim hexBytes = line.Split("#"c)(0).Split(New Char() {" "c, ","c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            Dim comment = line.Substring(line.IndexOf("#"c) + 1).Trim().ToLowerInvariant()
            If hexBytes.Length > 0 Then
                lines.Add(hexBytes.Select(Function(h) Convert.ToByte(h, 16)).ToArray())
            ElseIf comment = "repeat" Then
                repeatFrom = lines.Count
            ElseIf comment.StartsWith("unit ") Then
                unitAddress = Convert.ToInt32(comment.Substring(5).Trim(), 16)
            End If
        Next
        If repeatFrom >= lines.Count Then repeatFrom = 0
    End Sub

    ''' <summary>The address of the last 5-baud wake-up, read from its ten break slots once they are all sent.</summary>
    Private Sub ReadWakeUp()
        If breaks.Count < 10 Then Return
        wokenAddress = 0
        For bit = 0 To 7
            If Not breaks(breaks.Count - 9 + bit) Then wokenAddress = wokenAddress Or (1 << bit)
        Next
        breaks.Clear()
    End Sub

    ''' <summary>
    ''' Bytes waiting: the rest of the current line, moving to the next line (or back to the first) once
    ''' it is read, or to the line that begins with the bytes written since the last read.
    ''' </summary>
    Private Function Waiting() As Integer
        LoadStream()
        ReadWakeUp()
        Dim asked = written.ToArray()
        written.Clear()
        If lines.Count = 0 Then Return 0
        If unitAddress >= 0 AndAlso wokenAddress >= 0 AndAlso wokenAddress <> unitAddress Then Return 0
        If linePosition >= lines(lineIndex).Length Then
            lineIndex = lineIndex + 1
            If lineIndex >= lines.Count Then lineIndex = repeatFrom
            linePosition = 0
        End If
        Dim look = lineIndex
        For n = 1 To If(asked.Length > 0, lines.Count, 0)
            If lines(look).Take(asked.Length).SequenceEqual(asked) Then lineIndex = look : linePosition = 0 : Exit For
            look = If(look + 1 >= lines.Count, repeatFrom, look + 1)
        Next
        Return lines(lineIndex).Length - linePosition
    End Function

    Private Function NextByte(ByRef value As Byte) As Boolean
        If Waiting() = 0 Then Return False
        value = lines(lineIndex)(linePosition)
        linePosition += 1
        Return True
    End Function

    Private Sub Log(ByVal text As String)
        Dim path = Environment.GetEnvironmentVariable("FTDI_LOG")
        File.AppendAllText(If(String.IsNullOrEmpty(path), "ftdi.log", path), text & Environment.NewLine)
    End Sub

    Private Function Checked(ByVal handle As Integer) As Integer
        Return If(opened AndAlso handle = 1, FT_OK, FT_DEVICE_NOT_OPENED)
    End Function

    Public Function FT_GetNumberOfDevices(ByRef count As Integer, ByRef buffer As String, ByVal flags As Integer) As Integer
        count = 1
        Return FT_OK
    End Function

    ''' <summary>Flags FT_LIST_BY_INDEX with FT_OPEN_BY_SERIAL_NUMBER give the serial number, with FT_OPEN_BY_DESCRIPTION the description, NUL-terminated.</summary>
    Public Function FT_GetDeviceString(ByVal index As Integer, ByRef buffer As String, ByVal flags As Integer) As Integer
        If index <> 0 Then Return FT_DEVICE_NOT_OPENED
        buffer = If((flags And FT_OPEN_BY_DESCRIPTION) <> 0, DeviceDescription, DeviceSerialNumber) & vbNullChar
        Return FT_OK
    End Function

    Public Function FT_OpenByDescription(ByVal description As String, ByVal flags As Integer, ByRef handle As Integer) As Integer
        If description <> DeviceDescription Then Return FT_DEVICE_NOT_OPENED
        opened = True
        handle = 1
        Return FT_OK
    End Function

    Public Function FT_Close(ByVal handle As Integer) As Integer
        FT_Close = Checked(handle)
        opened = False
    End Function

    Public Function FT_ResetDevice(ByVal handle As Integer) As Integer
        Return Checked(handle)
    End Function

    ''' <summary>Purging the receive queue drops the rest of a line already begun, so the next read starts on the next line.</summary>
    Public Function FT_Purge(ByVal handle As Integer, ByVal mask As Integer) As Integer
        If Checked(handle) <> FT_OK Then Return Checked(handle)
        LoadStream()
        If (mask And FT_PURGE_RX) <> 0 AndAlso linePosition > 0 Then linePosition = lines(lineIndex).Length
        Return FT_OK
    End Function

    Public Function FT_SetBaudRate(ByVal handle As Integer, ByVal baudRate As Integer) As Integer
        If Checked(handle) = FT_OK Then Log("baud " & baudRate)
        Return Checked(handle)
    End Function

    Public Function FT_SetDataCharacteristics(ByVal handle As Integer, ByVal wordLength As Byte, ByVal stopBits As Byte, ByVal parity As Byte) As Integer
        Return Checked(handle)
    End Function

    Public Function FT_SetFlowControl(ByVal handle As Integer, ByVal flowControl As Short, ByVal xon As Byte, ByVal xoff As Byte) As Integer
        Return Checked(handle)
    End Function

    Public Function FT_SetTimeouts(ByVal handle As Integer, ByVal readTimeout As Integer, ByVal writeTimeout As Integer) As Integer
        Return Checked(handle)
    End Function

    Public Function FT_SetLatencyTimer(ByVal handle As Integer, ByVal milliseconds As Byte) As Integer
        Return Checked(handle)
    End Function

    Public Function FT_GetStatus(ByVal handle As Integer, ByRef rxQueue As Integer, ByRef txQueue As Integer, ByRef eventStatus As Integer) As Integer
        rxQueue = If(Checked(handle) = FT_OK, Waiting(), 0)
        txQueue = 0
        eventStatus = 0
        Return Checked(handle)
    End Function

    ''' <summary>
    ''' Puts up to count stream bytes at the start of buffer, each as the character of the ANSI code
    ''' page (Chr), which is what the callers' Asc turns back into the byte.
    ''' </summary>
    Public Function FT_Read_String(ByVal handle As Integer, ByRef buffer As String, ByVal count As Integer, ByRef bytesRead As Integer) As Integer
        bytesRead = 0
        If Checked(handle) <> FT_OK Then Return Checked(handle)
        Dim chars = If(buffer, "").PadRight(count).ToCharArray()
        Dim value As Byte
        While bytesRead < count AndAlso NextByte(value)
            chars(bytesRead) = Chr(value)
            bytesRead += 1
        End While
        buffer = New String(chars)
        Return FT_OK
    End Function

    Public Function FT_Read_Bytes(ByVal handle As Integer, ByRef buffer As Byte, ByVal count As Integer, ByRef bytesRead As Integer) As Integer
        bytesRead = 0
        If Checked(handle) <> FT_OK Then Return Checked(handle)
        If count > 0 AndAlso NextByte(buffer) Then bytesRead = 1
        Return FT_OK
    End Function

    Public Function FT_Write_Bytes(ByVal handle As Integer, ByRef buffer As Byte, ByVal count As Integer, ByRef bytesWritten As Integer) As Integer
        If Checked(handle) <> FT_OK Then Return Checked(handle)
        Log("write " & buffer.ToString("X2"))
        written.Add(buffer)
        bytesWritten = 1
        Return FT_OK
    End Function

    Public Function FT_SetBreakOn(ByVal handle As Integer) As Integer
        If Checked(handle) = FT_OK Then Log("break on") : breaks.Add(True)
        Return Checked(handle)
    End Function

    Public Function FT_SetBreakOff(ByVal handle As Integer) As Integer
        If Checked(handle) = FT_OK Then Log("break off") : breaks.Add(False)
        Return Checked(handle)
    End Function
End Module
End Namespace
