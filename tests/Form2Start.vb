''' <summary>The main window as the program creates it: its default instance.</summary>
Public Class Form2Start
    <Fact>
    Public Sub ChassisCodeGivesIdentificationNumber()
        Dim main = XR25_PC1_205.My.MyProject.Forms.Form2
        main.TextBox_Chassis.Text = "B56"
        Assert.Equal("VF1B56", main.TextBox_VIN.Text)
    End Sub
End Class
