' Form2 is a partial Windows Forms class. This part holds the form's state, which is mostly
' strings preset to runs of "0" and integer counters, plus a few helper functions. HexToBin turns
' a hex string into an eight-character binary string whose width matches the binword defaults.
' RetrieveCode returns whatever is currently typed in TextBox2, and RetrieveCode_OBD returns a
' fixed placeholder. None of the methods in this part read or write the declared fields, so any
' link between those fields and these helpers lies in the rest of the class.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each binword field starts as eight "0" characters, the same width that HexToBin always
    ''' returns, so a stored byte pattern keeps a fixed length of eight digits.
    ''' </summary>
    Private binword0 As String = "00000000"
    Private binword1 As String = "00000000"
    Private binword2 As String = "00000000"
    Private binword3 As String = "00000000"
    Private binword4 As String = "00000000"
    Private binword5 As String = "00000000"
    Private binword6 As String = "00000000"
    Private binword7 As String = "00000000"
    Private binword8 As String = "00000000"
    Private binword9 As String = "00000000"
    Private binword10 As String = "00000000"
    Private binword11 As String = "00000000"
    Private idset As Integer = 0
    Private n As Integer = 0
    Private s1 As Integer = 0

    Private run1 As String = "0"
    Private L1G As String = "0"
    Private L2G As String = "0"
    Private L3G As String = "0"
    Private L4G As String = "0"
    Private L5G As String = "0"
    Private L6G As String = "0"
    Private L7G As String = "0"
    Private L8G As String = "0"
    Private L9G As String = "0"
    Private L10G As String = "0"
    Private L11G As String = "0"
    Private L12G As String = "0"
    Private L13G As String = "0"
    Private L14G As String = "0"
    Private L15G As String = "0"
    Private L16G As String = "0"
    Private L17G As String = "0"
    Private L18G As String = "0"
    Private L19G As String = "0"
    Private L20G As String = "0"

    Private L1D As String = "0"
    Private L2D As String = "0"
    Private L3D As String = "0"
    Private L4D As String = "0"
    Private L5D As String = "0"
    Private L6D As String = "0"
    Private L7D As String = "0"
    Private L8D As String = "0"
    Private L9D As String = "0"
    Private L10D As String = "0"
    Private L11D As String = "0"
    Private L12D As String = "0"
    Private L13D As String = "0"
    Private L14D As String = "0"
    Private L15D As String = "0"
    Private L16D As String = "0"
    Private L17D As String = "0"
    Private L18D As String = "0"
    Private L19D As String = "0"
    Private L20D As String = "0"

    ''' <summary>
    ''' The txt_key fields default to three zeros, while the matching key_ fields further down
    ''' default to two. Code that compares or copies between the two groups must allow for the
    ''' different widths.
    ''' </summary>
    Private txt_key_01 As String = "000"
    Private txt_key_02 As String = "000"
    Private txt_key_03 As String = "000"
    Private txt_key_04 As String = "000"
    Private txt_key_05 As String = "000"
    Private txt_key_06 As String = "000"
    Private txt_key_11 As String = "000"
    Private txt_key_12 As String = "000"
    Private txt_key_13 As String = "000"
    Private txt_key_14 As String = "000"
    Private txt_key_15 As String = "000"
    Private txt_key_16 As String = "000"
    Private txt_key_17 As String = "000"
    Private txt_key_18 As String = "000"
    Private txt_key_20 As String = "000"
    Private txt_key_21 As String = "000"
    Private txt_key_22 As String = "000"
    Private txt_key_26 As String = "000"
    Private txt_key_27 As String = "000"
    Private txt_key_30 As String = "000"
    Private txt_key_31 As String = "000"
    Private txt_key_35 As String = "000"
    Private txt_key_50 As String = "000"
    Private txt_key_51 As String = "000"
    Private txt_key_60 As String = "000"
    Private txt_key_61 As String = "000"
    Private txt_key_62 As String = "000"
    Private txt_key_63 As String = "000"
    Private txt_key_70 As String = "000"
    Private txt_key_71 As String = "000"
    Private txt_key_72 As String = "000"
    Private txt_key_id As String = "000"
    Private txt_ecu_pin As String = "00"
    Private txt_ecu_pin1 As String = "00"
    Private txt_ecu_pin2 As String = "00"
    Private txt_ecu_pin3 As String = "00"
    Private txt_ecu_pin4 As String = "00"
    Private txt_ecu_pin5 As String = "00"
    Private txt_car As String = "00"
    Private txt_engine As String = "00"
    Private txt_chassis As String = "00"
    Private txt_program As String = "00"
    Private txt_software As String = "00"
    Private txt_hardware As String = "00"
    Private txt_version As String = "00"
    Private txt_calibration As String = "00"

    ''' <summary>
    ''' min_voltage starts at 1000, not 0 like the other integers, so it begins above its companion
    ''' max_voltage.
    ''' </summary>
    Private max_voltage As Integer = 0
    Private min_voltage As Integer = 1000
    Private avg_voltage As Integer = 0
    Private cyclus_time As Integer = 0
    Private low_time As Integer = 0
    Private startcount As Integer = 0
    Private startcount1 As Integer = 0

    Private key_01 As String = "00"
    Private key_02 As String = "00"
    Private key_03 As String = "00"
    Private key_04 As String = "00"
    Private key_05 As String = "00"
    Private key_06 As String = "00"
    Private key_11 As String = "00"
    Private key_12 As String = "00"
    Private key_13 As String = "00"
    Private key_14 As String = "00"
    Private key_15 As String = "00"
    Private key_16 As String = "00"
    Private key_17 As String = "00"
    Private key_18 As String = "00"
    Private key_20 As String = "00"
    Private key_21 As String = "00"
    Private key_22 As String = "00"
    Private key_26 As String = "00"
    Private key_30 As String = "00"
    Private key_31 As String = "00"
    Private key_35 As String = "00"
    Private key_50 As String = "00"
    Private key_51 As String = "00"
    Private key_60 As String = "00"
    Private key_61 As String = "00"
    Private key_62 As String = "00"
    Private key_63 As String = "00"
    Private key_ID As String = "00"
    Private key_SO As String = "00"

    Private FRAME_Fiche_28_X38 As String = "00"
    Private FRAME_Fiche_28_X39 As String = "00"
    Private FRAME_Fiche_28_X40 As String = "00"
    Private FRAME_Fiche_28_X41 As String = "00"
    Private FRAME_Fiche_28_X42 As String = "00"

    ''' <summary>
    ''' InitializeComponent creates the designer controls, including TextBox2, which RetrieveCode
    ''' reads. It must run before any of these helpers is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Val parses the "&amp;h"-prefixed text as hexadecimal and stops at the first character that
    ''' is not a hex digit, so "1G" gives 1 and an empty string gives 0. Only the low eight bits are
    ''' kept: "A5" gives 165, which becomes "10100101", and "1FF" gives 511, whose low byte yields
    ''' "11111111".
    ''' </summary>
    Function HexToBin(ByVal HexNum As String) As String
        Dim BinStr As String = "", Counter As Integer = 0
        Dim HexValue As Long = CLng(Val("&h" & HexNum))
        Do While True
            ' 2 ^ Counter is a Double, so CLng turns it into the integer masks 1, 2, 4 and so on
            ' up to 128 for bits 0 through 7. Each set bit adds "1" and each clear bit adds "0".
            If (HexValue And CLng(2 ^ Counter)) <> 0 Then
                ' Prepending puts each newly tested higher bit to the left, so the finished string
                ' reads most significant bit first.
                BinStr = "1" & BinStr
            Else
                BinStr = "0" & BinStr
            End If
            Counter += 1
            ' The loop stops after exactly eight passes, so the result is always eight characters
            ' long. Any value above 255 loses its higher bits.
            If Counter = 8 Then Exit Do
        Loop
        HexToBin = BinStr
    End Function


    ''' <summary>
    ''' The function returns the current TextBox2 text unchanged. Writing the same string back to
    ''' TextBox2 leaves the box showing what it already held.
    ''' </summary>
    Function RetrieveCode() As String
        Dim str1 As String
        Dim str2 As String
        str1 = TextBox2.Text
        str2 = str1
        TextBox2.Text = str1
        RetrieveCode = str2
    End Function
    ''' <summary>
    ''' The function returns the constant "--" every time, whatever the form's state or input.
    ''' </summary>
    Function RetrieveCode_OBD() As String
        Dim str2 As String
        str2 = "--"

        RetrieveCode_OBD = str2
    End Function

End Class
