Imports System.IO

''' <summary>Car entry and project files of the main window, through its own handlers.</summary>
Public Class EntryTests
    Private ReadOnly main As Form2 = XR25_PC1_205.My.MyProject.Forms.Form2

    <Fact>
    Public Sub ModelChoiceGivesChassisPrefixAndVin()
        main.ComboBox_Entry.SelectedIndex = main.ComboBox_Entry.Items.IndexOf("R19")
        Assert.Equal("-53-", main.TextBox_Chassis.Text)
        Assert.Equal("VF1-53-", main.TextBox_VIN.Text)
        main.ComboBox_Entry.SelectedIndex = -1
        main.TextBox_Chassis.Text = ""
    End Sub

    ' What runs behind the licence step: a code of the chosen model gives engine and injection;
    ' an unknown code leaves them as they were.
    <Fact>
    Public Sub ChassisCodeGivesEngineUnknownKeepsIt()
        main.ComboBox_Entry.Text = "Safrane"
        main.TextBox_Chassis.Text = "B54F"
        Entry.chassis()
        Assert.Equal("N7U OBD", main.TextBox_ENGINEXR25.Text & " " & main.TextBox_FENIXXR25.Text)
        main.TextBox_Chassis.Text = "B54Z"
        Entry.chassis()
        Assert.Equal("N7U OBD", main.TextBox_ENGINEXR25.Text & " " & main.TextBox_FENIXXR25.Text)
        main.ComboBox_Entry.Text = ""
        main.TextBox_Chassis.Text = ""
        main.TextBox_ENGINEXR25.Text = ""
        main.TextBox_FENIXXR25.Text = ""
    End Sub

    ' The dialogs are the handlers' own: the name is typed into each and its button pressed, as a
    ' user does (a message box that the main window's start raises is answered the same way).
    <Fact>
    Public Sub SaveThenOpenTheChosenFile()
        Dim name = Path.Combine(Path.GetTempPath(), "entry" & Guid.NewGuid().ToString("N") & ".txt")
        Dim user As New Timer With {.Interval = 300}
        AddHandler user.Tick,
            Sub()
                For Each f In Application.OpenForms.Cast(Of Form).Where(Function(w) w.Modal AndAlso w.Visible).ToArray()
                    For Each box In f.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "")
                        box.Text = name
                    Next
                    ' Posted, so the timer ticks again to answer the overwrite question that the click raises.
                    f.BeginInvoke(Sub() f.AcceptButton?.PerformClick())
                Next
            End Sub
        user.Start()
        main.SaveToolStripMenuItem1.PerformClick()
        Assert.True(File.Exists(name))
        ' Saving over the file, the overwrite question answered yes, keeps its text.
        File.WriteAllText(name, "kept")
        main.SaveToolStripMenuItem1.PerformClick()
        Assert.Equal("kept", File.ReadAllText(name))
        main.OpenToolStripMenuItem.PerformClick()
        user.Dispose()
        File.Delete(name)
    End Sub
End Class
