Imports System.Reflection

''' <summary>The main window's keypad, log panel and connector choice, pressed as the user does.</summary>
Public Class Form2Tests
    ''' <summary>
    ''' All tests use the project's one default Form2, so each test puts back the texts and fields
    ''' it changes.
    ''' </summary>
    Private ReadOnly main As XR25_PC1_205.Form2 = XR25_PC1_205.My.MyProject.Forms.Form2

    ''' <summary>
    ''' Calls a protected On… method such as OnClick or OnTick by reflection, so the control raises
    ''' its event and the form's own handler runs without the window being shown.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Object, ByVal method As String)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Keys are pressed once each, in the order given.
    ''' </summary>
    Private Sub Press(ByVal ParamArray keys() As Button)
        For Each key In keys
            Raise(key, "OnClick")
        Next
    End Sub

    <Fact>
    Public Sub KeypadBuildsTheCommandInTheDisplay()
        Press(main.Button_fence, main.Button_0, main.Button_1)
        Assert.Equal("#01", main.MaskedTextBox1.Text)
        main.key_c = " "
        Press(main.Button_G, main.Button_0, main.Button_1, main.Button_star)
        Assert.Equal("G01*", main.MaskedTextBox1.Text)
        ' After the star key, key_c is expected to hold the same command the display shows.
        Assert.Equal("G01*", main.key_c)
        main.key_c = Nothing
    End Sub

    <Fact>
    Public Sub LogPanelStartsStopsAndWritesTheLogFile()
        ' The log panel writes to this fixed path, and the test reads the file and then deletes
        ' it.
        Dim file = "c:\website\clip\Resources\log.txt"
        main.ComboBoxLOG.Text = "Parameters"
        main.Grid_OBD_PL.Rows.Clear()
        main.Grid_OBD_PL.Rows.Add("#04", "Battery voltage", "13.8", "V")
        Press(main.Button2)
        Assert.True(main.TimerLOG.Enabled)
        ' One tick raised by hand records a data line while the log is running.
        Raise(main.TimerLOG, "OnTick")
        Press(main.Button3)
        Assert.False(main.TimerLOG.Enabled)
        Press(main.Button4)
        Dim lines = IO.File.ReadAllLines(file)
        Assert.Equal("Time;Battery voltage", lines(1))
        Assert.EndsWith(";13.8", lines(2))
        Press(main.Button5)
        main.Grid_OBD_PL.Rows.Clear()
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ObdConnectorStopsTheTwelvePinPolling()
        ' A K-line sheet picked before leaves the connector on OBD: start from none, so picking OBD is a change.
        main.ComboBox2.SelectedIndex = -1
        ' Form1's 12-pin polling is switched on first, so the test can see choosing OBD turn it
        ' off.
        XR25_PC1_205.My.MyProject.Forms.Form1.Timer1.Enabled = True
        main.ComboBox2.SelectedItem = "OBD"
        Assert.False(XR25_PC1_205.My.MyProject.Forms.Form1.Timer1.Enabled)
        main.ComboBox2.SelectedIndex = -1
    End Sub

    <Fact>
    Public Sub LoginOkWithoutLicenceKeyStaysOnTheLoginPage()
        ' The selected tab and the three texts are kept, so the shared form can be restored at the
        ' end.
        Dim tab = main.TabControl1.SelectedTab
        Dim texts = {main.UsernameTextBox.Text, main.PasswordTextBox.Text, main.TextBox_License.Text}
        main.TabControl1.SelectedTab = main.TabPage2
        main.UsernameTextBox.Text = "Admin"
        main.PasswordTextBox.Text = "Admin"
        main.TextBox_License.Text = "9999-0000-0000"
        Press(main.OK)
        Assert.Same(main.TabPage2, main.TabControl1.SelectedTab)
        Assert.False(main.Timer1.Enabled)
        main.UsernameTextBox.Text = texts(0)
        main.PasswordTextBox.Text = texts(1)
        main.TextBox_License.Text = texts(2)
        main.TabControl1.SelectedTab = tab
    End Sub
End Class
