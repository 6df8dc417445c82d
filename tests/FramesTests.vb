''' <summary>
''' The 12-pin reading job: Form2's Button1 opens Form1, whose Timer1 reads the frame stream through
''' the FTDI stand-in and puts the frame into Form2; Form2's Timer1 routines decode it.
''' </summary>
Public Class FramesTests
    Implements IDisposable

    Private ReadOnly main As XR25_PC1_205.Form2 = XR25_PC1_205.My.MyProject.Forms.Form2
    Private ReadOnly stream As String = IO.Path.GetTempFileName()

    Public Sub New()
        Environment.SetEnvironmentVariable("FTDI_LOG", stream & ".log")
        main.TextBox2.Text = ""
        main.txt_key_01 = "000"
        main.ComboBox1.Text = "28"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        XR25_PC1_205.My.MyProject.Forms.Form1.Close()
        Environment.SetEnvironmentVariable("FTDI_STREAM", Nothing)
        Environment.SetEnvironmentVariable("FTDI_LOG", Nothing)
        main.ComboBox1.Text = ""
        main.TextBox2.Text = ""
        main.TextBox19.Text = ""
        IO.File.Delete(stream)
        IO.File.Delete(stream & ".log")
    End Sub

    ''' <summary>56 bytes as Form1 reads them: sync FF 00, #01 to #53 (#38 lights lamp 1 right), end byte.</summary>
    Private Shared Function Frame(ByVal p01 As String, ByVal last As String) As String
        Dim bytes = Enumerable.Repeat("00", 53).ToArray()
        bytes(0) = p01
        bytes(37) = "40"
        Return "FF 00 " & String.Join(" ", bytes) & " " & last
    End Function

    ''' <summary>Names the stream and presses Form2's Button1, which opens a fresh Form1 reading it.</summary>
    Private Sub Start(ByVal ParamArray frames As String())
        If frames.Length > 0 Then IO.File.WriteAllLines(stream, frames)
        Environment.SetEnvironmentVariable("FTDI_STREAM", If(frames.Length > 0, stream, Nothing))
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.Button1, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs Form1.frameget, what each tick of Form1.Timer1 does, the given number of times.</summary>
    Private Sub Ticks(ByVal count As Integer)
        Dim reader = XR25_PC1_205.My.MyProject.Forms.Form1
        reader.Timer1.Enabled = False
        For i = 1 To count
            GetType(XR25_PC1_205.Form1).GetMethod("frameget", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(reader, Nothing)
        Next
    End Sub

    <Fact>
    Public Sub StreamFrameIsShownAndDecodedInForm2()
        Start(Frame("64", "FF"))
        Dim limit = Now.AddSeconds(10)
        While main.TextBox2.Text = "" And Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        main.mainroutine()
        main.graphics()

        Assert.StartsWith("--FF 00 64 ", main.TextBox2.Text)
        Assert.Equal(main.TextBox2.Text, main.TextBox19.Text)
        Assert.Equal("100", main.TextBoxP01.Text)
        Assert.Equal(Drawing.Color.Red, main.TextBox1d.BackColor)
        Assert.Equal(Drawing.Color.Gray, main.TextBox1g.BackColor)
        Assert.Contains("baud 62500", IO.File.ReadAllText(stream & ".log"))
    End Sub

    <Fact>
    Public Sub NothingOffTheSyncReachesForm2()
        ' No stream, as with no car plugged in, then a frame that does not start on FF 00.
        For Each frames In {New String() {}, New String() {"00 FF " & Frame("64", "FF").Substring(6)}}
            Start(frames)
            Ticks(2)
            main.mainroutine()
            main.graphics()
            Assert.Equal("", main.TextBox2.Text)
            Assert.Equal("000", main.txt_key_01)
        Next
    End Sub

    <Fact>
    Public Sub OnceTheEndByteLocksFramesWithoutItAreDropped()
        Start(Frame("64", "FF"), Frame("6E", "00"))
        Ticks(2)
        Assert.StartsWith("--FF 00 6E ", main.TextBox2.Text)
        ' The eleventh FF at byte 56 locks that position; the frames ending in 00 are then dropped.
        Ticks(20)
        Assert.StartsWith("--FF 00 64 ", main.TextBox2.Text)
    End Sub
End Class
