' Menu and check box handlers on Form2 that record a choice by writing a fixed string into
' ComboBox1.Text, plus handlers that pick a file in a dialog or open a document through the shell.
' ComboBox1.Text is the state they share: the selection handlers overwrite it outright, so the
' last menu click or newly checked box decides its value. No handler here reads it back. The check
' box handlers first show a modal wiring message and then write their code, and only when the box
' becomes checked. Three entries also show the Form7 default instance after writing the code, and
' the document entries hand a fixed path to Process.Start, some through OpenDocument, which turns
' a Win32Exception into a message box.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The open dialog is shown modally with Me as owner, so this handler waits until it closes.
    ''' Its DialogResult is ignored, and only the FileName it returns decides whether the file step
    ''' below runs.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        ' Store the path to the file.
        Dim FileName As String
        ' Opens a FileDialog so the user can browse for the file.
        Dim fd As OpenFileDialog = New OpenFileDialog()
        ' Sets the default directory in which the dialog opens.
        fd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' Sets the file filter to show only files of type text.
        fd.Filter = "Text Files (*.txt)|*.txt"
        ' Shows the dialog.
        fd.ShowDialog(Me)
        ' Returns the name of the file selected by the user.
        FileName = fd.FileName
        ' FileName holds a path only when the user picked a file, so this test skips the reader
        ' after a cancel.
        If FileName <> "" Then
            ' The StreamReader constructor opens the file for reading and throws, for example
            ' FileNotFoundException or UnauthorizedAccessException, when it cannot. That exception
            ' is not caught in this handler, so Close below is then never reached.
            Dim FileReader As New StreamReader(FileName)
            ' Close releases the file handle at once. No text is read from the stream before it.
            FileReader.Close()
        End If


    End Sub

    ''' <summary>
    ''' Same dialog pattern as the open handler, but with a SaveFileDialog. Its DialogResult is
    ''' likewise ignored, so the name test below is what separates a cancel from a choice.
    ''' </summary>
    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click

        ' Store the path to the file.
        Dim FileName As String
        ' Opens a FileDialog so the user can browse for the file.
        Dim fd As SaveFileDialog = New SaveFileDialog()
        ' Sets the default directory in which files will be saved.
        fd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' Sets the file filter to show only text files.
        fd.Filter = "Text Files (*.txt)|*.txt"
        ' Shows the dialog.
        fd.ShowDialog(Me)
        ' Returns the name of the file selected by the user.
        FileName = fd.FileName
        ' StreamWriter opened to append creates the file, or keeps an existing one as it is, and
        ' closing it straight away writes nothing, so an existing file is not emptied even when
        ' the SaveFileDialog overwrite prompt, on by default, is answered yes.
        If FileName <> "" Then
            ' The True argument selects append mode. If the constructor fails, for example on a
            ' read-only file or a folder without write access, the exception is not caught in this
            ' handler.
            Dim FileWriter As New StreamWriter(FileName, True)
            ' Nothing has been written, so a file newly created by the constructor is left at zero
            ' bytes.
            FileWriter.Close()
        End If

    End Sub


    ''' <summary>
    ''' Hide only makes the window invisible. The instance, its controls and its fields live on, so
    ''' ComboBox1 still reads 28 and startcount still holds 0 when this same form is shown again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "28"
        Me.Hide()
        Me.startcount = 0
    End Sub


    Private Sub EngineFenixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineFenixToolStripMenuItem.Click
        ' Each menu selection handler writes a string literal. So "3" here is stored and compared
        ' as text, and a value such as "03" would not be the same code.
        Me.ComboBox1.Text = "3"
    End Sub

    Private Sub EngineECUAXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUAXToolStripMenuItem.Click
        ' Several entries in different submenus write the same code, so ComboBox1.Text alone
        ' cannot tell afterwards which of them was clicked. 22 is one such shared value.
        Me.ComboBox1.Text = "22"
    End Sub

    Private Sub EngineECUMagnetiMarelliToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUMagnetiMarelliToolStripMenuItem1.Click
        Me.ComboBox1.Text = "23"
    End Sub

    Private Sub BVAMToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMToolStripMenuItem8.Click
        ' Among the BVAMToolStripMenuItem handlers, items 4 to 8 write 24, the unnumbered one
        ' writes 23 and items 1 to 3 write 26. Each body is independent, so changing one code
        ' leaves the others as they are.
        Me.ComboBox1.Text = "24"
    End Sub

    Private Sub EngineECUBoschToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoschToolStripMenuItem.Click
        Me.ComboBox1.Text = "28"
    End Sub

    Private Sub BVAMToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMToolStripMenuItem5.Click
        Me.ComboBox1.Text = "24"
    End Sub

    Private Sub EngineECUFenixToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenixToolStripMenuItem8.Click
        Me.ComboBox1.Text = "3"
    End Sub

    Private Sub BVAMToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMToolStripMenuItem6.Click
        Me.ComboBox1.Text = "24"
    End Sub

    Private Sub EngineFenixToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineFenixToolStripMenuItem1.Click
        Me.ComboBox1.Text = "3"
    End Sub

    Private Sub EngineECUACDelcoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUACDelcoToolStripMenuItem2.Click
        Me.ComboBox1.Text = "22"
    End Sub

    Private Sub EngineECUMagnetiMarelliToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUMagnetiMarelliToolStripMenuItem3.Click
        Me.ComboBox1.Text = "23"
    End Sub

    Private Sub BVAMToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMToolStripMenuItem3.Click
        Me.ComboBox1.Text = "26"
    End Sub

    Private Sub EngineECUBoscjToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoscjToolStripMenuItem.Click
        Me.ComboBox1.Text = "28"
    End Sub

    Private Sub InfraredKeyToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfraredKeyToolStripMenuItem7.Click
        ' 39 is written by nine handlers, the InfraredKey items other than item 2 together with
        ' ToolStripMenuItem17 and ImmobileserToolStripMenuItem.
        Me.ComboBox1.Text = "39"
    End Sub

    Private Sub BVAMToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMToolStripMenuItem7.Click
        Me.ComboBox1.Text = "24"
    End Sub

    Private Sub BVAMBMJToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMBMJToolStripMenuItem2.Click
        ' 1 is also written by the other BVAMBMJ entries and by CheckBox9 when it becomes checked.
        ' A menu pick and that check box therefore end in the same value.
        Me.ComboBox1.Text = "1"
    End Sub

    Private Sub SpeedControllerToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeedControllerToolStripMenuItem3.Click
        Me.ComboBox1.Text = "2"
    End Sub

    Private Sub EngineFenixToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineFenixToolStripMenuItem2.Click
        Me.ComboBox1.Text = "3"
    End Sub

    Private Sub ABSBendixToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSBendixToolStripMenuItem1.Click
        Me.ComboBox1.Text = "5"
    End Sub

    Private Sub SeatsToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeatsToolStripMenuItem2.Click
        ' Seat entries set 6 or 16-1 depending on the submenu, and Aircon entries set 7, 17, 30 or
        ' 61. The submenu decides the code, not the module name.
        Me.ComboBox1.Text = "6"
    End Sub

    Private Sub AirconToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirconToolStripMenuItem7.Click
        Me.ComboBox1.Text = "7"
    End Sub

    Private Sub InfraredKeyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfraredKeyToolStripMenuItem2.Click
        ' Unlike the other InfraredKeyToolStripMenuItem handlers, which write 39, this one writes
        ' 8, the same code as ShockAbsorberToolStripMenuItem.
        Me.ComboBox1.Text = "8"
    End Sub

    Private Sub ABSBosch4x3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSBosch4x3ToolStripMenuItem.Click
        ' Codes for the 4x2, 4x3 and 4x4 ABS entries vary by submenu. The 4x2 entries write 10 or
        ' 11, the 4x3 entry writes 11, and the 4x4 entries write 11 or 12, so the wheel layout in
        ' a name does not fix the code.
        Me.ComboBox1.Text = "11"
    End Sub

    Private Sub ABSBosch4x4ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSBosch4x4ToolStripMenuItem1.Click
        Me.ComboBox1.Text = "12"
    End Sub

    Private Sub BVAMBMJToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMBMJToolStripMenuItem1.Click
        Me.ComboBox1.Text = "1"
    End Sub

    Private Sub SpeedControllerToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeedControllerToolStripMenuItem2.Click
        Me.ComboBox1.Text = "2"
    End Sub

    Private Sub EngineFenix202230ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineFenix202230ToolStripMenuItem.Click
        Me.ComboBox1.Text = "3"
    End Sub

    Private Sub ABSBendixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSBendixToolStripMenuItem.Click
        Me.ComboBox1.Text = "5"
    End Sub

    Private Sub SeatsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeatsToolStripMenuItem1.Click
        Me.ComboBox1.Text = "6"
    End Sub

    Private Sub AirconToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirconToolStripMenuItem3.Click
        Me.ComboBox1.Text = "7"
    End Sub

    Private Sub ShockAbsorberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShockAbsorberToolStripMenuItem.Click
        Me.ComboBox1.Text = "8"
    End Sub

    Private Sub SteeringToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SteeringToolStripMenuItem1.Click
        Me.ComboBox1.Text = "9"
    End Sub

    Private Sub ABS4x2BoschToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABS4x2BoschToolStripMenuItem.Click
        Me.ComboBox1.Text = "11"
    End Sub

    Private Sub ABS4x4BoschToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABS4x4BoschToolStripMenuItem.Click
        Me.ComboBox1.Text = "12"
    End Sub

    Private Sub BVAMToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMToolStripMenuItem4.Click
        Me.ComboBox1.Text = "24"
    End Sub

    Private Sub InfraredKeyToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfraredKeyToolStripMenuItem3.Click
        Me.ComboBox1.Text = "39"
    End Sub

    Private Sub EngineECUFenixToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenixToolStripMenuItem6.Click
        Me.ComboBox1.Text = "3"
    End Sub

    Private Sub ABSBendixToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSBendixToolStripMenuItem2.Click
        Me.ComboBox1.Text = "5"
    End Sub

    Private Sub SeatsToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeatsToolStripMenuItem5.Click
        Me.ComboBox1.Text = "6"
    End Sub

    Private Sub AirconToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirconToolStripMenuItem9.Click
        Me.ComboBox1.Text = "7"
    End Sub

    Private Sub ABSBosch4x4ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSBosch4x4ToolStripMenuItem2.Click
        Me.ComboBox1.Text = "12"
    End Sub

    Private Sub InfraredKeyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfraredKeyToolStripMenuItem1.Click
        Me.ComboBox1.Text = "39"
    End Sub

    Private Sub EngineECUMagnetiMarelliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUMagnetiMarelliToolStripMenuItem.Click
        Me.ComboBox1.Text = "23"
    End Sub

    Private Sub EngineECUSagemSafirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSagemSafirToolStripMenuItem.Click
        ' Sheet 27-1 is also set by the Sagem, Sirius and EngineECUFenix5 entries and
        ' EngineECUToolStripMenuItem2.
        Me.ComboBox1.Text = "27-1"
    End Sub

    Private Sub ABSTevesToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSTevesToolStripMenuItem5.Click
        Me.ComboBox1.Text = "33"
    End Sub

    Private Sub AutomatedClutchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomatedClutchToolStripMenuItem.Click
        ' 46-1 is written here and by AutomaticClutchToolStripMenuItem1, while
        ' AutomatedClutchToolStripMenuItem1 writes 29. Similar names can map to different values.
        Me.ComboBox1.Text = "46-1"
    End Sub

    Private Sub EngineECUFenixToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenixToolStripMenuItem4.Click
        Me.ComboBox1.Text = "3"
    End Sub

    Private Sub EngineECUACDelcoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUACDelcoToolStripMenuItem1.Click
        Me.ComboBox1.Text = "22"
    End Sub

    Private Sub EngineECUMagnetiMarelliToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUMagnetiMarelliToolStripMenuItem2.Click
        Me.ComboBox1.Text = "23"
    End Sub

    Private Sub BVAMToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMToolStripMenuItem2.Click
        Me.ComboBox1.Text = "26"
    End Sub

    Private Sub EngineECUSagemSafirToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSagemSafirToolStripMenuItem1.Click
        Me.ComboBox1.Text = "27-1"
    End Sub

    Private Sub EngineECUFenixToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenixToolStripMenuItem5.Click
        Me.ComboBox1.Text = "28"
    End Sub

    Private Sub InfraredKeyToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfraredKeyToolStripMenuItem6.Click
        Me.ComboBox1.Text = "39"
    End Sub

    Private Sub ElectricVehicleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElectricVehicleToolStripMenuItem.Click
        ' Plain 40 here and 40-1 from ElectricVehiculeToolStripMenuItem are different strings. A
        ' comparison of ComboBox1.Text against one of them never matches the other, and the same
        ' holds for 51 and 51-1 or 64 and 64-1.
        Me.ComboBox1.Text = "40"
    End Sub

    Private Sub ElectricVehicleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElectricVehicleToolStripMenuItem1.Click
        Me.ComboBox1.Text = "41"
    End Sub

    Private Sub EngineECULucasDieselToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECULucasDieselToolStripMenuItem1.Click
        Me.ComboBox1.Text = "43"
    End Sub

    Private Sub EngineECUBoschDieselToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoschDieselToolStripMenuItem.Click
        ' 51 is written by this diesel entry and two similar ones. The similar entry numbered 3
        ' writes 36, and EngineECUDieselToolStripMenuItem writes 51-1.
        Me.ComboBox1.Text = "51"
    End Sub

    Private Sub EngineECUSiemensToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSiemensToolStripMenuItem1.Click
        Me.ComboBox1.Text = "13"
    End Sub

    Private Sub SeatsToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeatsToolStripMenuItem3.Click
        ' Suffixed codes such as 16-1 are written only as whole literals. Plain 16 is never
        ' written by these handlers, and neither is plain 27, 45, 46, 47, 60 or 63.
        Me.ComboBox1.Text = "16-1"
    End Sub

    Private Sub AirconToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirconToolStripMenuItem4.Click
        Me.ComboBox1.Text = "17"
    End Sub

    Private Sub SuspensionToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuspensionToolStripMenuItem1.Click
        Me.ComboBox1.Text = "18"
    End Sub

    Private Sub SteeringToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SteeringToolStripMenuItem2.Click
        Me.ComboBox1.Text = "19"
    End Sub

    Private Sub EngineECUToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUToolStripMenuItem1.Click
        Me.ComboBox1.Text = "28"
    End Sub

    Private Sub ABSTevesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSTevesToolStripMenuItem1.Click
        Me.ComboBox1.Text = "31"
    End Sub

    Private Sub InstrumentPanelToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstrumentPanelToolStripMenuItem2.Click
        Me.ComboBox1.Text = "32"
    End Sub

    Private Sub EngineECUSagemDieselToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSagemDieselToolStripMenuItem.Click
        Me.ComboBox1.Text = "34"
    End Sub

    Private Sub InfraredKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfraredKeyToolStripMenuItem.Click
        Me.ComboBox1.Text = "39"
    End Sub

    Private Sub EngineECULucasDieselToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECULucasDieselToolStripMenuItem2.Click
        Me.ComboBox1.Text = "43"
    End Sub

    Private Sub EngineECUBoschMotronicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoschMotronicToolStripMenuItem.Click
        Me.ComboBox1.Text = "47-1"
    End Sub

    Private Sub Safrane1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Safrane1ToolStripMenuItem.Click

    End Sub

    Private Sub EngineECUFenixToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenixToolStripMenuItem3.Click
        Me.ComboBox1.Text = "13"
    End Sub

    Private Sub AirconToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirconToolStripMenuItem5.Click
        Me.ComboBox1.Text = "17"
    End Sub

    Private Sub SteeringToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SteeringToolStripMenuItem3.Click
        Me.ComboBox1.Text = "19"
    End Sub

    Private Sub TalkingModuleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TalkingModuleToolStripMenuItem1.Click
        Me.ComboBox1.Text = "20"
    End Sub

    Private Sub RadioTelephoneToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioTelephoneToolStripMenuItem2.Click
        Me.ComboBox1.Text = "21"
    End Sub

    Private Sub EngineECUBiturboToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBiturboToolStripMenuItem.Click
        ' 25 comes only from this handler and one other biturbo entry.
        Me.ComboBox1.Text = "25"
    End Sub

    Private Sub EngineECUToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUToolStripMenuItem2.Click
        Me.ComboBox1.Text = "27-1"
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        Me.ComboBox1.Text = "39"
    End Sub


    Private Sub EngineECUBoschMotronicToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoschMotronicToolStripMenuItem1.Click
        Me.ComboBox1.Text = "47-1"
    End Sub

    Private Sub HeadlightToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadlightToolStripMenuItem1.Click
        Me.ComboBox1.Text = "54"
    End Sub

    Private Sub EngineECUFenixToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenixToolStripMenuItem2.Click
        Me.ComboBox1.Text = "3"
    End Sub

    Private Sub EngineECUFenixToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenixToolStripMenuItem7.Click
        Me.ComboBox1.Text = "13"
    End Sub

    Private Sub InfraredKeyToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfraredKeyToolStripMenuItem5.Click
        Me.ComboBox1.Text = "39"
    End Sub

    Private Sub EngineECUFenix5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenix5ToolStripMenuItem.Click
        Me.ComboBox1.Text = "27-1"
    End Sub

    Private Sub EngineECUBoschToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoschToolStripMenuItem2.Click
        Me.ComboBox1.Text = "28"
    End Sub


    Private Sub AirconditioningToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirconditioningToolStripMenuItem1.Click
        Me.ComboBox1.Text = "30"
    End Sub

    Private Sub ABSTevesToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSTevesToolStripMenuItem2.Click
        Me.ComboBox1.Text = "31"
    End Sub

    Private Sub InfraredKeyToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfraredKeyToolStripMenuItem4.Click
        Me.ComboBox1.Text = "39"
    End Sub

    Private Sub EngineECULucasDieselToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECULucasDieselToolStripMenuItem5.Click
        Me.ComboBox1.Text = "43"
    End Sub

    Private Sub UbicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UbicToolStripMenuItem.Click
        ' 45-1 is shared with UCHToolStripMenuItem1, while UCHToolStripMenuItem2 writes 57.
        Me.ComboBox1.Text = "45-1"
    End Sub

    Private Sub AirbagToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirbagToolStripMenuItem4.Click
        Me.ComboBox1.Text = "49"
    End Sub

    Private Sub ABSToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSToolStripMenuItem3.Click
        Me.ComboBox1.Text = "53"
    End Sub

    Private Sub ImmobiliserToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmobiliserToolStripMenuItem4.Click
        Me.ComboBox1.Text = "56"
    End Sub

    Private Sub SpeedControllerToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeedControllerToolStripMenuItem5.Click
        Me.ComboBox1.Text = "58"
    End Sub

    Private Sub CabrioControlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CabrioControlToolStripMenuItem.Click
        Me.ComboBox1.Text = "59"
    End Sub

    Private Sub EngineECUSagemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSagemToolStripMenuItem.Click
        ' 20 is also written by both TalkingModule handlers, by VoiceModuleToolStripMenuItem and
        ' by the next handler, so entries with quite different names share it.
        Me.ComboBox1.Text = "20"
    End Sub

    Private Sub EngineECUSiemensToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSiemensToolStripMenuItem.Click
        Me.ComboBox1.Text = "20"
    End Sub

    Private Sub EngineECULucasDieselToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECULucasDieselToolStripMenuItem4.Click
        Me.ComboBox1.Text = "43"
    End Sub

    Private Sub EngineECUBoschDieselToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoschDieselToolStripMenuItem1.Click
        Me.ComboBox1.Text = "51"
    End Sub

    Private Sub ABSTevesToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSTevesToolStripMenuItem4.Click
        Me.ComboBox1.Text = "31"
    End Sub

    Private Sub EngineECUBoschDieselToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoschDieselToolStripMenuItem3.Click
        Me.ComboBox1.Text = "36"
    End Sub

    Private Sub EngineECUSiriusToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSiriusToolStripMenuItem1.Click
        Me.ComboBox1.Text = "27-1"
    End Sub

    Private Sub EngineECUSagemToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSagemToolStripMenuItem1.Click
        Me.ComboBox1.Text = "27-1"
    End Sub

    Private Sub EngineECULucasDieselToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECULucasDieselToolStripMenuItem3.Click
        Me.ComboBox1.Text = "43"
    End Sub

    Private Sub EngineECUBoschDieselToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoschDieselToolStripMenuItem2.Click
        Me.ComboBox1.Text = "51"
    End Sub

    Private Sub EngineECUSiriusToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSiriusToolStripMenuItem2.Click
        Me.ComboBox1.Text = "27-1"
    End Sub

    Private Sub EDC16BoschToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EDC16BoschToolStripMenuItem.Click
        ' Form7 is used through its Visual Basic default instance. Show makes that one instance
        ' visible and returns without waiting, so the code is already in ComboBox1 when Form7
        ' appears. A second click shows the same window rather than a new one, and after Form7 is
        ' closed a fresh default instance is created on the next access.
        Me.ComboBox1.Text = "64"
        Form7.Show()
    End Sub

    Private Sub S3000SagemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles S3000SagemToolStripMenuItem.Click
        ' Another handler writes the same 65-1 without showing Form7, so the code alone does not
        ' show whether Form7 was opened.
        Me.ComboBox1.Text = "65-1"
        Form7.Show()
    End Sub

    Private Sub SID301SiemensToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SID301SiemensToolStripMenuItem.Click
        ' As in the other two Form7 entries, the code is written before Show is called.
        Me.ComboBox1.Text = "66"
        Form7.Show()

    End Sub

    Private Sub EngineECUSiriusToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSiriusToolStripMenuItem3.Click
        Me.ComboBox1.Text = "27-1"
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the box is checked and when it is cleared. This test limits
    ''' the action to the box becoming checked, and clearing it leaves ComboBox1.Text as the last
    ''' handler set it.
    ''' </summary>
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        If Me.CheckBox10.CheckState = CheckState.Checked Then

            ' MsgBox is modal, so the code below is written only after the user dismisses the
            ' wiring message.
            MsgBox("Connect KL interface to pin 1    only for A4.1 type")

            ' 14 is the value BVAA41ToolStripMenuItem writes, so checking this box and picking
            ' that entry end in the same state.
            Me.ComboBox1.Text = "14"

        End If

    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        ' Checked boxes do not clear one another. If CheckBox9 is checked (text 1), then
        ' CheckBox11 (text 2), and then CheckBox11 is cleared, the text stays 2 although only
        ' CheckBox9 is still checked.
        If Me.CheckBox9.CheckState = CheckState.Checked Then

            MsgBox("Connect Fenix interface to pin 7    only for MJ 3TA1 type")

            Me.ComboBox1.Text = "1"

        End If
    End Sub

    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        If Me.CheckBox11.CheckState = CheckState.Checked Then
            MsgBox("Connect Fenix interface to pin 4    only for R25 type")
            ' 2 matches the SpeedControllerToolStripMenuItem items 1, 2 and 3. Item 5 writes 58
            ' instead.
            Me.ComboBox1.Text = "2"

        End If
    End Sub

    Private Sub ImmobiliserToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmobiliserToolStripMenuItem3.Click
        Me.ComboBox1.Text = "56"
    End Sub

    Private Sub UCHToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UCHToolStripMenuItem2.Click
        Me.ComboBox1.Text = "57"
    End Sub

    Private Sub InstrumentPanelToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' 55 is also written by InstrumentPanelJ66ToolStripMenuItem.
        Me.ComboBox1.Text = "55"
    End Sub

    Private Sub GToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "24"
    End Sub


    Private Sub ABSToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "11"
    End Sub

    Private Sub VoiceModuleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "20"
    End Sub

    Private Sub AirbagToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "49"
    End Sub

    Private Sub ImmobliserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "56"
    End Sub

    Private Sub SpeedControlToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "58"
    End Sub

    Private Sub GearboxToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "26"
    End Sub

    Private Sub DPOGearboxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' 63-1 is shared with BVADPOToolStripMenuItem.
        Me.ComboBox1.Text = "63-1"
    End Sub

    Private Sub LightControllerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "54"
    End Sub

    Private Sub AirbagToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "49"
    End Sub

    Private Sub BVAMBMJToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMBMJToolStripMenuItem.Click
        Me.ComboBox1.Text = "1"
    End Sub

    Private Sub SpeedControllerToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeedControllerToolStripMenuItem1.Click
        Me.ComboBox1.Text = "2"
    End Sub

    Private Sub EngineECUFenixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenixToolStripMenuItem.Click
        Me.ComboBox1.Text = "3"
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Me.ComboBox1.Text = "5"
    End Sub

    Private Sub AirconToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirconToolStripMenuItem.Click
        Me.ComboBox1.Text = "7"
    End Sub

    Private Sub VDOSusoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VDOSusoToolStripMenuItem.Click
        Me.ComboBox1.Text = "8"
    End Sub

    Private Sub SteeringControlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SteeringControlToolStripMenuItem.Click
        Me.ComboBox1.Text = "9"
    End Sub

    Private Sub ABSBosch4x2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSBosch4x2ToolStripMenuItem.Click
        Me.ComboBox1.Text = "10"
    End Sub

    Private Sub ABSBosch4x4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSBosch4x4ToolStripMenuItem.Click
        Me.ComboBox1.Text = "11"
    End Sub

    Private Sub EngineECU4inj50OctetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECU4inj50OctetToolStripMenuItem.Click
        Me.ComboBox1.Text = "13"
    End Sub

    Private Sub BVAA41ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAA41ToolStripMenuItem.Click
        Me.ComboBox1.Text = "14"
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Me.ComboBox1.Text = "16-1"
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Me.ComboBox1.Text = "17"
    End Sub

    Private Sub SuspensionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuspensionToolStripMenuItem.Click
        Me.ComboBox1.Text = "18"
    End Sub

    Private Sub SteeringControToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SteeringControToolStripMenuItem.Click
        Me.ComboBox1.Text = "19"
    End Sub

    Private Sub TalkingModuleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TalkingModuleToolStripMenuItem.Click
        Me.ComboBox1.Text = "20"
    End Sub

    Private Sub RadioTelephoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioTelephoneToolStripMenuItem.Click
        Me.ComboBox1.Text = "21"
    End Sub

    Private Sub EngineECUACDelcoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUACDelcoToolStripMenuItem.Click
        Me.ComboBox1.Text = "22"
    End Sub

    Private Sub BVAMToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMToolStripMenuItem.Click
        Me.ComboBox1.Text = "23"
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Me.ComboBox1.Text = "24"
    End Sub

    Private Sub EngineECUSafraneBiturboToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSafraneBiturboToolStripMenuItem.Click
        Me.ComboBox1.Text = "25"
    End Sub

    Private Sub BVAMToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAMToolStripMenuItem1.Click
        Me.ComboBox1.Text = "26"
    End Sub

    Private Sub EngineECUSiriusFenix5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUSiriusFenix5ToolStripMenuItem.Click
        ' Any code that reads ComboBox1.Text as a whole number fails on this suffix form.
        Me.ComboBox1.Text = "27-1"
    End Sub

    Private Sub EngineECUFenixToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUFenixToolStripMenuItem1.Click
        Me.ComboBox1.Text = "28"
    End Sub

    Private Sub AutomatedClutchToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomatedClutchToolStripMenuItem1.Click
        Me.ComboBox1.Text = "29"
    End Sub

    Private Sub AirconToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirconToolStripMenuItem1.Click
        Me.ComboBox1.Text = "30"
    End Sub

    Private Sub ABSTevesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSTevesToolStripMenuItem.Click
        Me.ComboBox1.Text = "31"
    End Sub

    Private Sub InstrumentPanelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstrumentPanelToolStripMenuItem.Click
        Me.ComboBox1.Text = "32"
    End Sub

    Private Sub ABSTevesX06ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSTevesX06ToolStripMenuItem.Click
        Me.ComboBox1.Text = "33"
    End Sub

    Private Sub EngineECUDieselSagemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUDieselSagemToolStripMenuItem.Click
        Me.ComboBox1.Text = "34"
    End Sub

    Private Sub BVAA42ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAA42ToolStripMenuItem.Click
        Me.ComboBox1.Text = "35"
    End Sub

    Private Sub EngineECUBoschDieselMasterS9UToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUBoschDieselMasterS9UToolStripMenuItem.Click
        Me.ComboBox1.Text = "36"
    End Sub

    Private Sub SteeringControlToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SteeringControlToolStripMenuItem1.Click
        Me.ComboBox1.Text = "37"
    End Sub

    Private Sub ImmobiliserToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmobiliserToolStripMenuItem1.Click
        Me.ComboBox1.Text = "38"
    End Sub

    Private Sub ImmobileserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmobileserToolStripMenuItem.Click
        Me.ComboBox1.Text = "39"
    End Sub

    Private Sub ElectricVehiculeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElectricVehiculeToolStripMenuItem.Click
        Me.ComboBox1.Text = "40-1"
    End Sub

    Private Sub ElectricVehiculeChargerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElectricVehiculeChargerToolStripMenuItem.Click
        Me.ComboBox1.Text = "41"
    End Sub

    Private Sub EngineECULucasDieselToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECULucasDieselToolStripMenuItem.Click
        Me.ComboBox1.Text = "43"
    End Sub

    Private Sub BVAAisinWarnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVAAisinWarnerToolStripMenuItem.Click
        Me.ComboBox1.Text = "44"
    End Sub

    Private Sub UCHToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UCHToolStripMenuItem1.Click
        Me.ComboBox1.Text = "45-1"
    End Sub

    Private Sub AutomaticClutchToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomaticClutchToolStripMenuItem1.Click
        Me.ComboBox1.Text = "46-1"
    End Sub

    Private Sub EngineECUToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUToolStripMenuItem.Click
        Me.ComboBox1.Text = "47-1"
    End Sub

    Private Sub AirbagToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirbagToolStripMenuItem1.Click
        ' Codes 35, 37, 38, 44, 48, 52, 60-1, 61, 62, 67, 68 and 69 are each written by a single
        ' handler, so that entry is the only menu route among these handlers to its value.
        Me.ComboBox1.Text = "48"
    End Sub

    Private Sub AirbagToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirbagToolStripMenuItem2.Click
        Me.ComboBox1.Text = "49"
    End Sub

    Private Sub EngineECUDieselToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUDieselToolStripMenuItem.Click
        Me.ComboBox1.Text = "51-1"
    End Sub

    Private Sub UltrasonicAlarmToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltrasonicAlarmToolStripMenuItem.Click
        Me.ComboBox1.Text = "52"
    End Sub

    Private Sub ABSBoschToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ABSBoschToolStripMenuItem.Click
        Me.ComboBox1.Text = "53"
    End Sub

    Private Sub HeadlightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeadlightToolStripMenuItem.Click
        Me.ComboBox1.Text = "54"
    End Sub

    Private Sub InstrumentPanelJ66ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstrumentPanelJ66ToolStripMenuItem.Click
        Me.ComboBox1.Text = "55"
    End Sub

    Private Sub ImmobiliserToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmobiliserToolStripMenuItem2.Click
        Me.ComboBox1.Text = "56"
    End Sub

    Private Sub MultitimingRelayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultitimingRelayToolStripMenuItem.Click
        Me.ComboBox1.Text = "57"
    End Sub

    Private Sub SpeedControlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeedControlToolStripMenuItem.Click
        Me.ComboBox1.Text = "58"
    End Sub

    Private Sub CabrioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CabrioToolStripMenuItem.Click
        Me.ComboBox1.Text = "59"
    End Sub

    Private Sub EngineECUDieselToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EngineECUDieselToolStripMenuItem1.Click
        Me.ComboBox1.Text = "60-1"
    End Sub

    Private Sub AirconToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AirconToolStripMenuItem2.Click
        Me.ComboBox1.Text = "61"
    End Sub

    Private Sub BVALMOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVALMOToolStripMenuItem.Click
        Me.ComboBox1.Text = "62"
    End Sub

    Private Sub BVADPOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVADPOToolStripMenuItem.Click
        Me.ComboBox1.Text = "63-1"
    End Sub

    Private Sub UbicMeganeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "64-1"
    End Sub

    Private Sub EngineECUSirius32ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "65-1"
    End Sub

    Private Sub ABSJ66ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "66"
    End Sub

    Private Sub IntelligentConnectionBoxToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntelligentConnectionBoxToolStripMenuItem1.Click
        ' The two IntelligentConnectionBox entries differ: item 1 writes 67 and the unnumbered one
        ' writes 68.
        Me.ComboBox1.Text = "67"
    End Sub

    Private Sub IntelligentConnectionBoxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntelligentConnectionBoxToolStripMenuItem.Click
        Me.ComboBox1.Text = "68"
    End Sub

    Private Sub IntelligentConnectionBoxBIIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.ComboBox1.Text = "69"
    End Sub


    ''' <summary>
    ''' Process.Start with a document path opens it in the program Windows associates with its
    ''' extension. The path is absolute, so the file must exist at that spot on the running machine.
    ''' A missing file or missing association raises Win32Exception, which is caught here and
    ''' reported in a message box.
    ''' </summary>
    Private Sub OpenDocument(ByVal path As String)
        Try
            ' Process.Start returns once the launch is handed to the shell and does not wait for
            ' the opened program, so the click handler finishes while the document is still open.
            System.Diagnostics.Process.Start(path)
        Catch ex As System.ComponentModel.Win32Exception
            ' Only Win32Exception is caught. Any other exception type from Process.Start passes up
            ' to the menu handler.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualToolStripMenuItem.Click
        ' Because this goes through OpenDocument, a missing file or a missing viewer shows
        ' ex.Message in a box rather than leaving the click handler as an exception.
        OpenDocument("c:\website\CLIP\Resources\XR25-manual.pdf")

    End Sub

    Private Sub ScreensToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This calls Process.Start directly rather than OpenDocument, so a Win32Exception from a
        ' missing file or association is not caught in this handler.
        System.Diagnostics.Process.Start("c:\website\CLIP\Resources\xr25pc-screens.pdf")
    End Sub

    Private Sub VersionsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionsToolStripMenuItem1.Click
        ' Routed through OpenDocument, like the key and about entries below, so a failure to open
        ' shows up as a message box.
        OpenDocument("c:\website\CLIP\Resources\versions.txt")
    End Sub

    Private Sub RegisteringKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisteringKeyToolStripMenuItem.Click
        OpenDocument("c:\website\CLIP\Resources\key.txt")
    End Sub

    Private Sub ReadmeToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A direct Process.Start call, so a failure to open the file raises a Win32Exception out
        ' of this handler.
        System.Diagnostics.Process.Start("c:\website\CLIP\Resources\readme.txt")
    End Sub

    Private Sub AboutXR25PCToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutXR25PCToolStripMenuItem1.Click
        OpenDocument("c:\website\CLIP\Resources\about.txt")
    End Sub

    Private Sub ECUlistRenaultToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A direct call again, without the OpenDocument catch, like the ECU list entry that
        ' follows.
        System.Diagnostics.Process.Start("c:\website\CLIP\Resources\Renault-ecu.pdf")

    End Sub

    Private Sub ECUlistFenixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start("c:\website\CLIP\Resources\Renault-fenix.txt")
    End Sub

    Private Sub InternetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A web address passed to Process.Start goes through the same shell association, so it
        ' opens in whichever browser the machine has as its default.
        System.Diagnostics.Process.Start("http://docs.example/books/manual")
    End Sub

    Private Sub ABSBendixToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' 5 is written by several ABS handlers and by ToolStripMenuItem7, and by CheckBox13 when
        ' it becomes checked.
        Me.ComboBox1.Text = "5"
    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        ' As in the other check box handlers, only a change to Checked acts. Clearing the box runs
        ' this handler but changes nothing.
        If Me.CheckBox13.CheckState = CheckState.Checked Then



            ' The modal message comes first, and ComboBox1.Text changes only after the user closes
            ' it.
            MsgBox("Connect KL interface to pin 5    only for Bendix ABS type")

            Me.ComboBox1.Text = "5"

        End If
    End Sub


End Class
