Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents UsernameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents Timer4A As System.Windows.Forms.Timer
    Friend WithEvents Timer5A As System.Windows.Forms.Timer
    Friend WithEvents Timer11 As System.Windows.Forms.Timer
    Friend WithEvents CheckBox_Tacho As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Grid_Fenix As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button_cont As System.Windows.Forms.Button
    Friend WithEvents Grid_fenix_ID As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Output As System.Windows.Forms.DataGridViewButtonColumn

    Dim key As String
    Public key_c As String
    Dim fence As String
    Dim fiche As String
    Dim frame As String
    ''' <summary>
    ''' Stops this form's timers and Form1's 12 PIN polling, so nothing is decoded or blinked until
    ''' OK_Click starts Timer1 and Timer2 again.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        idset = 0
        Timer1.Enabled = False
        Timer2.Enabled = False
        Form1.Timer1.Enabled = False
        ' mainroutine replaces frame with TextBox2 on every Timer1 tick, so this dash text is seen
        ' only by code that reads frame before the first tick.
        frame = "----------------------------------------------"
        TabControl1.SelectedTab = TabPage2
        Dim license As String = "c:\website\clip\Resources\license.txt"
        ' A license already in the box is kept, so the file is read only when the box is empty.
        ' The three lines are read as license, user name and password, the same order OK_Click
        ' writes them. A short file leaves the later boxes blank.
        If Len(TextBox_License.Text) = 0 Then
            If IO.File.Exists(license) Then
                Dim currentfile As New IO.StreamReader(license)
                TextBox_License.Text = currentfile.ReadLine
                UsernameTextBox.Text = currentfile.ReadLine
                PasswordTextBox.Text = currentfile.ReadLine
                currentfile.Close()
            Else
                MsgBox("Unlicensed version, License file created")
            End If
        End If
        fenixgrid()
    End Sub
    ''' <summary>
    ''' Nothing happens when the check fails: no message, no tab change, no timers. On success every
    ''' Speak with the default flag waits until its sentence is spoken, so the window stays busy
    ''' until all six sentences are done. After that the decode timers start.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Dim license As String = "c:\website\clip\Resources\license.txt"
        ' Mid returns fewer characters when the license text is shorter than four, so a short
        ' license never matches the prefix.
        If UsernameTextBox.Text = "Admin" And PasswordTextBox.Text = "Admin" And Mid(TextBox_License.Text, 1, 4) = "1234" Then
            compVoiceX.Speak("The selected car is " + ComboBox_Entry.Text, SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
            compVoiceX.Speak("The Vehicle identification number is " + TextBox_VIN.Text, SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
            compVoiceX.Speak("Select the card number", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
            compVoiceX.Speak("Or select the ecu detect and ecu list", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
            compVoiceX.Speak("For fenix ecu-s connect the fenix interface", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
            compVoiceX.Speak("The software chooses the right card", SpeechLib.SpeechVoiceSpeakFlags.SVSFDefault)
            TabControl1.SelectedTab = TabPage3
            Timer1.Enabled = True
            Timer2.Enabled = True
            Dim Writer As IO.StreamWriter
            ' Opening the path this way empties any existing file before the three lines are
            ' written back, in the order Form2_Load reads them.
            Writer = New IO.StreamWriter(license)
            Writer.WriteLine(TextBox_License.Text)
            Writer.WriteLine(UsernameTextBox.Text)
            Writer.WriteLine(PasswordTextBox.Text)
            Writer.Close()
            ' The title is changed only for a license longer than ten characters. Each branch
            ' appends to Me.Text and does not replace it.
            If Len(TextBox_License.Text) > 10 Then
                If Mid(TextBox1.Text, 1, 9) = "1234-FFFF" Then
                    Me.Text += "               LICENSED VERSION:     " + TextBox_License.Text
                End If

                If Mid(TextBox1.Text, 1, 9) = "1234-AAAA" Then
                    Me.Text += "               UNLICENSED VERSION:     "
                End If
            End If
            ' Once chassis() has run, the chosen car, chassis, VIN and year are copied to the XR25
            ' and list tabs, so those tabs show the values current at login.
            chassis()
            TextBox_CARXR25.Text = ComboBox_Entry.Text
            TextBox_CHASSISXR25.Text = TextBox_Chassis.Text
            TextBox_VINXR25.Text = TextBox_VIN.Text
            TextBox_YEARXR25.Text = ComboBox_Year.Text
            TextBox_List_CAR.Text = ComboBox_Entry.Text
            TextBox_List_CHASSIS.Text = TextBox_Chassis.Text
            TextBox_List_ENGINE.Text = TextBox_ENGINEXR25.Text
            TextBox_List_VIN.Text = TextBox_VIN.Text
        End If

    End Sub

    ''' <summary>
    ''' Form1 fills TextBox2 with the latest 12-pin frame. mainroutine calls this function once per
    ''' tick.
    ''' </summary>
    Function RetrieveCode() As String
        RetrieveCode = TextBox2.Text
    End Function

    ''' <summary>
    ''' Returns the same fixed text on every call, whatever the connector.
    ''' </summary>
    Function RetrieveCode_OBD() As String
        RetrieveCode_OBD = "--"
    End Function

    ''' <summary>
    ''' Every digit key follows one pattern. It beeps at 800 Hz for 200 ms, and Console.Beep holds
    ''' the UI thread until the beep ends. It then appends the digit to fence and to key_c and shows
    ''' key_c.
    ''' </summary>
    Private Sub Button_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_4.Click
        Console.Beep(800, 200)
        key = "4"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub

    Private Sub Button_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_5.Click
        Console.Beep(800, 200)
        key = "5"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub

    Private Sub Button_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_6.Click
        Console.Beep(800, 200)
        key = "6"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub

    Private Sub Button_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_1.Click
        Console.Beep(800, 200)
        key = "1"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub
    Private Sub Button_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_2.Click
        Console.Beep(800, 200)
        key = "2"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub
    Private Sub Button_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_3.Click
        Console.Beep(800, 200)
        key = "3"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub
    ''' <summary>
    ''' Example: after "#", pressing 0 then 5 gives key_c "#05". That is three characters starting
    ''' with "#", so the next tick shows framebyte(5). A third digit makes "#051", four characters,
    ''' and the lookup stops.
    ''' </summary>
    Private Sub Button_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_0.Click
        Console.Beep(800, 200)
        key = "0"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub
    Private Sub Button_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_7.Click
        Console.Beep(800, 200)
        key = "7"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub
    Private Sub Button_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_8.Click
        Console.Beep(800, 200)
        key = "8"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub
    Private Sub Button_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_9.Click
        Console.Beep(800, 200)
        key = "9"
        fence = fence + key
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub

    ''' <summary>
    ''' The star is appended to key_c only, not to fence.
    ''' </summary>
    Private Sub Button_star_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Console.Beep(800, 200)
        key = "*"
        key_c = key_c + key
        MaskedTextBox1.Text = key_c
    End Sub

    ''' <summary>
    ''' Starts a fresh parameter request. key_c becomes "#" and fence is emptied, so the digits that
    ''' follow form the two-digit parameter number that mainroutine looks up.
    ''' </summary>
    Private Sub Button_fence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_fence.Click
        Console.Beep(800, 200)

        key = "#"
        key_c = "#"
        fence = ""
        MaskedTextBox1.Text = key_c
    End Sub
    ''' <summary>
    ''' V, C and D change only key. key_c, fence and the display keep their values.
    ''' </summary>
    Private Sub Button_V_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_V.Click
        Console.Beep(800, 200)
        key = "V"
    End Sub
    Private Sub Button_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_C.Click
        Console.Beep(800, 200)
        key = "C"
    End Sub

    ''' <summary>
    ''' Resets key_c to "G" and empties fence. key_c no longer starts with "#", so mainroutine stops
    ''' writing parameter values into MaskedTextBox1.
    ''' </summary>
    Private Sub Button_G_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_G.Click
        Console.Beep(800, 200)
        key = "G"
        key_c = key
        fence = ""
        MaskedTextBox1.Text = key_c
    End Sub
    Private Sub Button_D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_D.Click
        Console.Beep(800, 200)
        key = "D"
    End Sub

    ''' <summary>
    ''' Disabling and then enabling Timer2 restarts its interval, so the blinker goes gray one
    ''' Timer2 interval after the latest Timer1 tick. mainroutine must run before graphics, because
    ''' graphics shows the fields that mainroutine fills.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer2.Enabled = False
        blinkerbox.BackColor = System.Drawing.Color.Red
        Timer2.Enabled = True
        mainroutine()
        graphics()
    End Sub
    ''' <summary>
    ''' Timer2 stays enabled, so it sets the blinker gray again at every interval until Timer1
    ''' restarts it.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        blinkerbox.BackColor = System.Drawing.Color.Gray
    End Sub
End Class
