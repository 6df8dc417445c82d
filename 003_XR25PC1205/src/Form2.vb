' Declares one part of a Windows Forms window: two timers, a menu strip with its items, and a
' large set of public fields and properties that start as zero-filled strings or zero integers.
' The constructor builds the base form and then calls InitializeComponent, and no control field
' here may be used before that call, since each starts as Nothing. The public members are shared
' state that any code holding a reference to the form can read or overwrite, and their initial
' values are what such code sees until something assigns them. With Option Strict Off these string
' fields convert implicitly when used as numbers, so "00" becomes 0, while a non-numeric string
' raises InvalidCastException at run time instead of failing at compile time.
Option Strict Off
Option Explicit On

Imports System
Imports System.Array
Imports System.IO.Ports
Imports System.Byte
Imports System.Char
Imports System.String
Imports System.Threading
Imports System.Timers
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Form2

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch controls
    ''' directly without Invoke. Declaring them WithEvents lets Handles clauses attach at the moment
    ''' the field is assigned.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

    ''' <summary>
    ''' MyBase.New must run first so the Form is fully constructed before InitializeComponent adds
    ''' controls to it and assigns the WithEvents fields below.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' The menu fields are WithEvents, so any handler declared with Handles on one of them is
    ''' attached when the field is assigned and detached if the field is set to another item or
    ''' Nothing.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HowDoIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpFavoritesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterProductToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutXR25PCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PINConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OBDConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ECUGaugesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ECUScanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstallFontFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrivesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WwwcalameocomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadmeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XR25ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InterfaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PinRenaultFenixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PinVAGCOMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PinAdapterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' These items repeat captions from the block above with a trailing 1. The names differ, so
    ''' each is a separate object and a handler bound to one does not fire for its twin.
    ''' </summary>
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XR25PCManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenixInterfaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OBDInterfaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveLogFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FenixConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OBDConnectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ECUScanToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirconRenaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents R21ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Fourteen strings, numbered 0 through 13, each start as eight "0" characters. Code that reads
    ''' characters from them by position depends on that length, so anything assigned here should
    ''' keep eight characters or the positions shift.
    ''' </summary>
    Public binword0 As String = "00000000"
    Public binword1 As String = "00000000"
    Public binword2 As String = "00000000"
    Public binword3 As String = "00000000"
    Public binword4 As String = "00000000"
    Public binword5 As String = "00000000"
    Public binword6 As String = "00000000"
    Public binword7 As String = "00000000"
    Public binword8 As String = "00000000"
    Public binword9 As String = "00000000"
    Public binword10 As String = "00000000"
    Public binword11 As String = "00000000"
    Public binword12 As String = "00000000"
    Public binword13 As String = "00000000"

    ''' <summary>
    ''' Plain integers starting at 0. Because they are public fields, any holder of the form can
    ''' reset or advance them between uses.
    ''' </summary>
    Public idset As Integer = 0
    Public n As Integer = 0
    Public s1 As Integer = 0
    ''' <summary>
    ''' run1 is a String, not a Boolean or Integer. With Option Strict Off, comparing it to a number
    ''' converts it to a number first, so run1 = 0 is true for "0" but would throw for a non-numeric
    ''' value.
    ''' </summary>
    Public run1 As String = "0"
    ''' <summary>
    ''' Twenty auto-implemented properties, unlike the neighbouring fields, so they work where a
    ''' property is required, such as Windows Forms data binding or property reflection. Each starts
    ''' as the one-character string "0".
    ''' </summary>
    Public Property L1G As String = "0"
    Public Property L2G As String = "0"
    Public Property L3G As String = "0"
    Public Property L4G As String = "0"
    Public Property L5G As String = "0"
    Public Property L6G As String = "0"
    Public Property L7G As String = "0"
    Public Property L8G As String = "0"
    Public Property L9G As String = "0"
    Public Property L10G As String = "0"
    Public Property L11G As String = "0"
    Public Property L12G As String = "0"
    Public Property L13G As String = "0"
    Public Property L14G As String = "0"
    Public Property L15G As String = "0"
    Public Property L16G As String = "0"
    Public Property L17G As String = "0"
    Public Property L18G As String = "0"
    Public Property L19G As String = "0"
    Public Property L20G As String = "0"

    ''' <summary>
    ''' A second run of twenty properties with the same numbering as the set above, ending in D
    ''' instead of G, so entries pair by number: L5G with L5D.
    ''' </summary>
    Public Property L1D As String = "0"
    Public Property L2D As String = "0"
    Public Property L3D As String = "0"
    Public Property L4D As String = "0"
    Public Property L5D As String = "0"
    Public Property L6D As String = "0"
    Public Property L7D As String = "0"
    Public Property L8D As String = "0"
    Public Property L9D As String = "0"
    Public Property L10D As String = "0"
    Public Property L11D As String = "0"
    Public Property L12D As String = "0"
    Public Property L13D As String = "0"
    Public Property L14D As String = "0"
    Public Property L15D As String = "0"
    Public Property L16D As String = "0"
    Public Property L17D As String = "0"
    Public Property L18D As String = "0"
    Public Property L19D As String = "0"
    Public Property L20D As String = "0"

    ''' <summary>
    ''' Three-character strings starting as "000". The numbers are not contiguous (23 jumps to 26,
    ''' 31 to 35, 51 to 60, 63 to 70), so a loop over consecutive numbers cannot reach them; each
    ''' must be addressed by name.
    ''' </summary>
    Public txt_key_01 As String = "000"
    Public txt_key_02 As String = "000"
    Public txt_key_03 As String = "000"
    Public txt_key_04 As String = "000"
    Public txt_key_05 As String = "000"
    Public txt_key_06 As String = "000"
    Public txt_key_07 As String = "000"
    Public txt_key_08 As String = "000"
    Public txt_key_09 As String = "000"
    Public txt_key_10 As String = "000"
    Public txt_key_11 As String = "000"
    Public txt_key_12 As String = "000"
    Public txt_key_13 As String = "000"
    Public txt_key_14 As String = "000"
    Public txt_key_15 As String = "000"
    Public txt_key_16 As String = "000"
    Public txt_key_17 As String = "000"
    Public txt_key_18 As String = "000"
    Public txt_key_19 As String = "000"
    Public txt_key_20 As String = "000"
    Public txt_key_21 As String = "000"
    Public txt_key_22 As String = "000"
    Public txt_key_23 As String = "000"
    Public txt_key_26 As String = "000"
    Public txt_key_27 As String = "000"
    Public txt_key_30 As String = "000"
    Public txt_key_31 As String = "000"
    Public txt_key_35 As String = "000"
    Public txt_key_50 As String = "000"
    Public txt_key_51 As String = "000"
    Public txt_key_60 As String = "000"
    Public txt_key_61 As String = "000"
    Public txt_key_62 As String = "000"
    Public txt_key_63 As String = "000"
    Public txt_key_70 As String = "000"
    Public txt_key_71 As String = "000"
    Public txt_key_72 As String = "000"
    ''' <summary>
    ''' txt_key_id shares the "000" default of the numbered set above but carries no number.
    ''' </summary>
    Public txt_key_id As String = "000"
    ''' <summary>
    ''' These start as two characters, "00", not the three of the txt_key fields, so code that
    ''' formats or pads the two groups must allow for different widths.
    ''' </summary>
    Public txt_ecu_pin As String = "00"
    Public txt_ecu_pin1 As String = "00"
    Public txt_ecu_pin2 As String = "00"
    Public txt_ecu_pin3 As String = "00"
    Public txt_ecu_pin4 As String = "00"
    Public txt_ecu_pin5 As String = "00"

    ''' <summary>
    ''' Nine more two-character strings starting as "00". As with the rest of this class, nothing
    ''' here checks their format, so any value can be stored.
    ''' </summary>
    Public txt_car As String = "00"
    Public txt_engine As String = "00"
    Public txt_boite As String = "00"
    Public txt_chassis As String = "00"
    Public txt_program As String = "00"
    Public txt_software As String = "00"
    Public txt_hardware As String = "00"
    Public txt_version As String = "00"
    Public txt_calibration As String = "00"

    ''' <summary>
    ''' max_voltage starts at 0 and min_voltage at 1000, so before any update the minimum is larger
    ''' than the maximum. A check that treats min &lt;= max as a valid range, or subtracts them to
    ''' get a spread, sees -1000 from these starting values.
    ''' </summary>
    Public max_voltage As Integer = 0
    Public min_voltage As Integer = 1000
    Public avg_voltage As Integer = 0
    ''' <summary>
    ''' Integer counters and times starting at 0. As Integer they overflow past 2,147,483,647, which
    ''' raises OverflowException under VB's default checked arithmetic.
    ''' </summary>
    Public cyclus_time As Integer = 0
    Public low_time As Integer = 0
    ''' <summary>
    ''' startcount and startcount1 are separate counters that both start at 0, so resetting one
    ''' leaves the other untouched.
    ''' </summary>
    Public startcount As Integer = 0
    Public startcount1 As Integer = 0

    ''' <summary>
    ''' ChartRow starts at 1, while the other counters here start at 0.
    ''' </summary>
    Public ChartRow As Integer = 1
    ''' <summary>
    ''' Two-character keys starting as "00". Numbering has gaps (06 to 11, 18 to 20, 22 to 26), and
    ''' the set is not the same as the txt_key set: there is no key_07 through key_10, while
    ''' txt_key_07 exists.
    ''' </summary>
    Public key_01 As String = "00"
    Public key_02 As String = "00"
    Public key_03 As String = "00"
    Public key_04 As String = "00"
    Public key_05 As String = "00"
    Public key_06 As String = "00"
    Public key_11 As String = "00"
    Public key_12 As String = "00"
    Public key_13 As String = "00"
    Public key_14 As String = "00"
    Public key_15 As String = "00"
    Public key_16 As String = "00"
    Public key_17 As String = "00"
    Public key_18 As String = "00"
    Public key_20 As String = "00"
    Public key_21 As String = "00"
    Public key_22 As String = "00"
    Public key_26 As String = "00"
    Public key_30 As String = "00"
    Public key_31 As String = "00"
    Public key_35 As String = "00"
    Public key_50 As String = "00"
    Public key_51 As String = "00"
    Public key_60 As String = "00"
    Public key_61 As String = "00"
    Public key_62 As String = "00"
    Public key_63 As String = "00"

    ''' <summary>
    ''' key_ID and key_SO carry letters, not numbers, so they fall outside any numbered scan of the
    ''' key_ fields.
    ''' </summary>
    Public key_ID As String = "00"
    Public key_SO As String = "00"

    ''' <summary>
    ''' The AD and MB groups use some of the same suffixes (01, 02, 06, 12, 94), so an AD field and
    ''' an MB field with matching suffixes line up, but AD also has 03, 04, 05, 09 and 11 with no MB
    ''' counterpart.
    ''' </summary>
    Public key_AD_01 As String = "00"
    Public key_AD_02 As String = "00"
    Public key_AD_03 As String = "00"
    Public key_AD_04 As String = "00"
    Public key_AD_05 As String = "00"
    Public key_AD_06 As String = "00"
    Public key_AD_09 As String = "00"
    Public key_AD_11 As String = "00"
    Public key_AD_12 As String = "00"
    Public key_AD_94 As String = "00"
    Public key_MB_01 As String = "00"
    Public key_MB_02 As String = "00"
    Public key_MB_06 As String = "00"
    Public key_MB_12 As String = "00"
    Public key_MB_94 As String = "00"

    ''' <summary>
    ''' Ten two-character strings with suffixes X38 to X42 and X48 to X52. The run skips X43 through
    ''' X47.
    ''' </summary>
    Public FRAME_Fiche_22_X38 As String = "00"
    Public FRAME_Fiche_22_X39 As String = "00"
    Public FRAME_Fiche_22_X40 As String = "00"
    Public FRAME_Fiche_22_X41 As String = "00"
    Public FRAME_Fiche_22_X42 As String = "00"
    Public FRAME_Fiche_22_X48 As String = "00"
    Public FRAME_Fiche_22_X49 As String = "00"
    Public FRAME_Fiche_22_X50 As String = "00"
    Public FRAME_Fiche_22_X51 As String = "00"
    Public FRAME_Fiche_22_X52 As String = "00"

    ''' <summary>
    ''' This block repeats the same ten suffixes as the 22 block, so each field pairs by suffix with
    ''' its 22 counterpart, for example FRAME_Fiche_28_X40 with FRAME_Fiche_22_X40.
    ''' </summary>
    Public FRAME_Fiche_28_X38 As String = "00"
    Public FRAME_Fiche_28_X39 As String = "00"
    Public FRAME_Fiche_28_X40 As String = "00"
    Public FRAME_Fiche_28_X41 As String = "00"
    Public FRAME_Fiche_28_X42 As String = "00"
    Public FRAME_Fiche_28_X48 As String = "00"
    Public FRAME_Fiche_28_X49 As String = "00"
    Public FRAME_Fiche_28_X50 As String = "00"
    Public FRAME_Fiche_28_X51 As String = "00"
    Public FRAME_Fiche_28_X52 As String = "00"

End Class
