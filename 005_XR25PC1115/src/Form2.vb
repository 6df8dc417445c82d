Imports System.IO.Ports
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, and WithEvents lets
    ''' a Sub in any part of this Partial class bind to the control's events through a Handles
    ''' clause. Assigning a different control object to one of these fields moves those Handles
    ''' bindings to the new object and drops them from the old one.
    ''' </summary>
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    ''' <summary>
    ''' The numbered names carry no pairing, and nothing in these declarations ties a Label to the
    ''' TextBox or CheckBox declared beside it. Any link between a caption and its input has to come
    ''' from how the code uses them.
    ''' </summary>
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' Removing or renaming one of these fields breaks compilation of every Handles clause and
    ''' reference that names it, in every part of this Partial class, so such a change has to cover
    ''' all of them together.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text on each TextBox is read and written as a String. Windows Forms expects that access to
    ''' happen on the thread that created the form, so work done on another thread has to hand
    ''' values back through Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' Checked is a Boolean property. The same thread rule holds for reading it as for the text
    ''' boxes, so a background loop that tests it should do so through Invoke or keep a copy taken
    ''' on the form's thread.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim fields are Private to this form and keep their values between event
    ''' handlers. The String fields start as Nothing. VB comparisons such as x = "" and Len(x) treat
    ''' Nothing as empty, but calling .Length or .Substring on one throws NullReferenceException
    ''' until it has been assigned.
    ''' </summary>
    Dim key As String
    ''' <summary>
    ''' These fields belong to each Form2 instance, not Shared, so a second open Form2 has its own
    ''' set. A value stored by one event handler stays visible to every later handler on the same
    ''' form until something overwrites it.
    ''' </summary>
    Dim key_c As String
    Dim fence As String
    Dim fiche As String
    ''' <summary>
    ''' frame, frame_A9 and frame11 are three independent variables, and writing one leaves the
    ''' other two as they were. Code that means to keep them in step has to assign each of them
    ''' itself.
    ''' </summary>
    Dim frame As String
    Dim frame_A9 As String
    Dim frame11 As String

    ''' <summary>
    ''' Each frame is a separate named field, not an array element. The number after Fiche groups
    ''' them and Xnn counts within the group. Fiche 1 has 2, fiche 2, 6 and 8 have 4 each, fiche 3
    ''' has 40, fiche 5 has 15, fiche 13 has 52, fiches 22, 23, 34 and 47 have 16 each, fiche 25 has
    ''' 39, fiche 27 has 26 and fiche 28 has 42. Another frame needs another declared field, because
    ''' nothing here indexes them by number.
    ''' </summary>
    Dim FRAME_Fiche_1_X01 As String
    ''' <summary>
    ''' Every group uses two-digit indexes with a leading zero, X01 to X09 and then X10 upward, so
    ''' the fields of a group list in index order when sorted by name.
    ''' </summary>
    Dim FRAME_Fiche_1_X02 As String

    ''' <summary>
    ''' Because each frame is its own field, choosing one from a number known only at run time needs
    ''' an explicit mapping such as a Select Case. For example, fiche 2 with index 3 has to be
    ''' written out as FRAME_Fiche_2_X03.
    ''' </summary>
    Dim FRAME_Fiche_2_X01 As String
    Dim FRAME_Fiche_2_X02 As String
    Dim FRAME_Fiche_2_X03 As String
    Dim FRAME_Fiche_2_X04 As String

    ''' <summary>
    ''' Fiche 3 is the second-largest group, X01 through X40. A loop over its frames cannot index
    ''' them directly and would have to name all forty fields in turn.
    ''' </summary>
    Dim FRAME_Fiche_3_X01 As String
    Dim FRAME_Fiche_3_X02 As String
    Dim FRAME_Fiche_3_X03 As String
    Dim FRAME_Fiche_3_X04 As String
    Dim FRAME_Fiche_3_X05 As String
    Dim FRAME_Fiche_3_X06 As String
    Dim FRAME_Fiche_3_X07 As String
    Dim FRAME_Fiche_3_X08 As String
    Dim FRAME_Fiche_3_X09 As String
    Dim FRAME_Fiche_3_X10 As String
    Dim FRAME_Fiche_3_X11 As String
    Dim FRAME_Fiche_3_X12 As String
    Dim FRAME_Fiche_3_X13 As String
    Dim FRAME_Fiche_3_X14 As String
    Dim FRAME_Fiche_3_X15 As String
    Dim FRAME_Fiche_3_X16 As String
    Dim FRAME_Fiche_3_X17 As String
    Dim FRAME_Fiche_3_X18 As String
    Dim FRAME_Fiche_3_X19 As String
    Dim FRAME_Fiche_3_X20 As String
    Dim FRAME_Fiche_3_X21 As String
    Dim FRAME_Fiche_3_X22 As String
    Dim FRAME_Fiche_3_X23 As String
    Dim FRAME_Fiche_3_X24 As String
    Dim FRAME_Fiche_3_X25 As String
    Dim FRAME_Fiche_3_X26 As String
    Dim FRAME_Fiche_3_X27 As String
    Dim FRAME_Fiche_3_X28 As String
    Dim FRAME_Fiche_3_X29 As String
    Dim FRAME_Fiche_3_X30 As String
    Dim FRAME_Fiche_3_X31 As String
    Dim FRAME_Fiche_3_X32 As String
    Dim FRAME_Fiche_3_X33 As String
    Dim FRAME_Fiche_3_X34 As String
    Dim FRAME_Fiche_3_X35 As String
    Dim FRAME_Fiche_3_X36 As String
    Dim FRAME_Fiche_3_X37 As String
    Dim FRAME_Fiche_3_X38 As String
    Dim FRAME_Fiche_3_X39 As String
    Dim FRAME_Fiche_3_X40 As String

    ''' <summary>
    ''' Fiche 5 runs X01 through X15, the only group here whose count is odd apart from fiche 25 and
    ''' fiche 28.
    ''' </summary>
    Dim FRAME_Fiche_5_X01 As String
    Dim FRAME_Fiche_5_X02 As String
    Dim FRAME_Fiche_5_X03 As String
    Dim FRAME_Fiche_5_X04 As String
    Dim FRAME_Fiche_5_X05 As String
    Dim FRAME_Fiche_5_X06 As String
    Dim FRAME_Fiche_5_X07 As String
    Dim FRAME_Fiche_5_X08 As String
    Dim FRAME_Fiche_5_X09 As String
    Dim FRAME_Fiche_5_X10 As String
    Dim FRAME_Fiche_5_X11 As String
    Dim FRAME_Fiche_5_X12 As String
    Dim FRAME_Fiche_5_X13 As String
    Dim FRAME_Fiche_5_X14 As String
    Dim FRAME_Fiche_5_X15 As String

    ''' <summary>
    ''' Fiche 6 and fiche 8 hold four fields each, named the same way. Code written for one can be
    ''' copied for the other only by changing the fiche number in every name.
    ''' </summary>
    Dim FRAME_Fiche_6_X01 As String
    Dim FRAME_Fiche_6_X02 As String
    Dim FRAME_Fiche_6_X03 As String
    Dim FRAME_Fiche_6_X04 As String

    Dim FRAME_Fiche_8_X01 As String
    Dim FRAME_Fiche_8_X02 As String
    Dim FRAME_Fiche_8_X03 As String
    Dim FRAME_Fiche_8_X04 As String

    ''' <summary>
    ''' Fiche 13 is the largest group, X01 through X52. Any reference to X53 or above does not
    ''' compile.
    ''' </summary>
    Dim FRAME_Fiche_13_X01 As String
    Dim FRAME_Fiche_13_X02 As String
    Dim FRAME_Fiche_13_X03 As String
    Dim FRAME_Fiche_13_X04 As String
    Dim FRAME_Fiche_13_X05 As String
    Dim FRAME_Fiche_13_X06 As String
    Dim FRAME_Fiche_13_X07 As String
    Dim FRAME_Fiche_13_X08 As String
    Dim FRAME_Fiche_13_X09 As String
    Dim FRAME_Fiche_13_X10 As String
    Dim FRAME_Fiche_13_X11 As String
    Dim FRAME_Fiche_13_X12 As String
    Dim FRAME_Fiche_13_X13 As String
    Dim FRAME_Fiche_13_X14 As String
    Dim FRAME_Fiche_13_X15 As String
    Dim FRAME_Fiche_13_X16 As String
    Dim FRAME_Fiche_13_X17 As String
    Dim FRAME_Fiche_13_X18 As String
    Dim FRAME_Fiche_13_X19 As String
    Dim FRAME_Fiche_13_X20 As String
    Dim FRAME_Fiche_13_X21 As String
    Dim FRAME_Fiche_13_X22 As String
    Dim FRAME_Fiche_13_X23 As String
    Dim FRAME_Fiche_13_X24 As String
    Dim FRAME_Fiche_13_X25 As String
    Dim FRAME_Fiche_13_X26 As String
    Dim FRAME_Fiche_13_X27 As String
    Dim FRAME_Fiche_13_X28 As String
    Dim FRAME_Fiche_13_X29 As String
    Dim FRAME_Fiche_13_X30 As String
    Dim FRAME_Fiche_13_X31 As String
    Dim FRAME_Fiche_13_X32 As String
    Dim FRAME_Fiche_13_X33 As String
    Dim FRAME_Fiche_13_X34 As String
    Dim FRAME_Fiche_13_X35 As String
    Dim FRAME_Fiche_13_X36 As String
    Dim FRAME_Fiche_13_X37 As String
    Dim FRAME_Fiche_13_X38 As String
    Dim FRAME_Fiche_13_X39 As String
    Dim FRAME_Fiche_13_X40 As String
    Dim FRAME_Fiche_13_X41 As String
    Dim FRAME_Fiche_13_X42 As String
    Dim FRAME_Fiche_13_X43 As String
    Dim FRAME_Fiche_13_X44 As String
    Dim FRAME_Fiche_13_X45 As String
    Dim FRAME_Fiche_13_X46 As String
    Dim FRAME_Fiche_13_X47 As String
    Dim FRAME_Fiche_13_X48 As String
    Dim FRAME_Fiche_13_X49 As String
    Dim FRAME_Fiche_13_X50 As String
    Dim FRAME_Fiche_13_X51 As String
    Dim FRAME_Fiche_13_X52 As String

    ''' <summary>
    ''' Fiche 22, 23, 34 and 47 share the same size of sixteen fields, X01 through X16. They are
    ''' still distinct variables, so filling one group does nothing to the others.
    ''' </summary>
    Dim FRAME_Fiche_22_X01 As String
    Dim FRAME_Fiche_22_X02 As String
    Dim FRAME_Fiche_22_X03 As String
    Dim FRAME_Fiche_22_X04 As String
    Dim FRAME_Fiche_22_X05 As String
    Dim FRAME_Fiche_22_X06 As String
    Dim FRAME_Fiche_22_X07 As String
    Dim FRAME_Fiche_22_X08 As String
    Dim FRAME_Fiche_22_X09 As String
    Dim FRAME_Fiche_22_X10 As String
    Dim FRAME_Fiche_22_X11 As String
    Dim FRAME_Fiche_22_X12 As String
    Dim FRAME_Fiche_22_X13 As String
    Dim FRAME_Fiche_22_X14 As String
    Dim FRAME_Fiche_22_X15 As String
    Dim FRAME_Fiche_22_X16 As String

    ''' <summary>
    ''' Fiche 23 follows the same X01 to X16 pattern as fiche 22. Its names differ only in the fiche
    ''' number.
    ''' </summary>
    Dim FRAME_Fiche_23_X01 As String
    Dim FRAME_Fiche_23_X02 As String
    Dim FRAME_Fiche_23_X03 As String
    Dim FRAME_Fiche_23_X04 As String
    Dim FRAME_Fiche_23_X05 As String
    Dim FRAME_Fiche_23_X06 As String
    Dim FRAME_Fiche_23_X07 As String
    Dim FRAME_Fiche_23_X08 As String
    Dim FRAME_Fiche_23_X09 As String
    Dim FRAME_Fiche_23_X10 As String
    Dim FRAME_Fiche_23_X11 As String
    Dim FRAME_Fiche_23_X12 As String
    Dim FRAME_Fiche_23_X13 As String
    Dim FRAME_Fiche_23_X14 As String
    Dim FRAME_Fiche_23_X15 As String
    Dim FRAME_Fiche_23_X16 As String

    ''' <summary>
    ''' Fiche 25 stops at X39, one short of fiche 3. Code shared between these two groups must not
    ''' assume the same last index.
    ''' </summary>
    Dim FRAME_Fiche_25_X01 As String
    Dim FRAME_Fiche_25_X02 As String
    Dim FRAME_Fiche_25_X03 As String
    Dim FRAME_Fiche_25_X04 As String
    Dim FRAME_Fiche_25_X05 As String
    Dim FRAME_Fiche_25_X06 As String
    Dim FRAME_Fiche_25_X07 As String
    Dim FRAME_Fiche_25_X08 As String
    Dim FRAME_Fiche_25_X09 As String
    Dim FRAME_Fiche_25_X10 As String
    Dim FRAME_Fiche_25_X11 As String
    Dim FRAME_Fiche_25_X12 As String
    Dim FRAME_Fiche_25_X13 As String
    Dim FRAME_Fiche_25_X14 As String
    Dim FRAME_Fiche_25_X15 As String
    Dim FRAME_Fiche_25_X16 As String
    Dim FRAME_Fiche_25_X17 As String
    Dim FRAME_Fiche_25_X18 As String
    Dim FRAME_Fiche_25_X19 As String
    Dim FRAME_Fiche_25_X20 As String
    Dim FRAME_Fiche_25_X21 As String
    Dim FRAME_Fiche_25_X22 As String
    Dim FRAME_Fiche_25_X23 As String
    Dim FRAME_Fiche_25_X24 As String
    Dim FRAME_Fiche_25_X25 As String
    Dim FRAME_Fiche_25_X26 As String
    Dim FRAME_Fiche_25_X27 As String
    Dim FRAME_Fiche_25_X28 As String
    Dim FRAME_Fiche_25_X29 As String
    Dim FRAME_Fiche_25_X30 As String
    Dim FRAME_Fiche_25_X31 As String
    Dim FRAME_Fiche_25_X32 As String
    Dim FRAME_Fiche_25_X33 As String
    Dim FRAME_Fiche_25_X34 As String
    Dim FRAME_Fiche_25_X35 As String
    Dim FRAME_Fiche_25_X36 As String
    Dim FRAME_Fiche_25_X37 As String
    Dim FRAME_Fiche_25_X38 As String
    Dim FRAME_Fiche_25_X39 As String

    ''' <summary>
    ''' Only the fiche 27 frames carry the _A9 suffix, as frame_A9 does. The other FRAME_ fields
    ''' have no suffix.
    ''' </summary>
    Dim FRAME_Fiche_27_X01_A9 As String
    ''' <summary>
    ''' Code that builds these names as text, for example through CallByName or reflection, has to
    ''' append _A9 for fiche 27 only. A name such as FRAME_Fiche_27_X02 without the suffix matches
    ''' no field.
    ''' </summary>
    Dim FRAME_Fiche_27_X02_A9 As String
    Dim FRAME_Fiche_27_X03_A9 As String
    Dim FRAME_Fiche_27_X04_A9 As String
    Dim FRAME_Fiche_27_X05_A9 As String
    Dim FRAME_Fiche_27_X06_A9 As String
    Dim FRAME_Fiche_27_X07_A9 As String
    Dim FRAME_Fiche_27_X08_A9 As String
    Dim FRAME_Fiche_27_X09_A9 As String
    Dim FRAME_Fiche_27_X10_A9 As String
    Dim FRAME_Fiche_27_X11_A9 As String
    Dim FRAME_Fiche_27_X12_A9 As String
    Dim FRAME_Fiche_27_X13_A9 As String
    Dim FRAME_Fiche_27_X14_A9 As String
    Dim FRAME_Fiche_27_X15_A9 As String
    Dim FRAME_Fiche_27_X16_A9 As String
    Dim FRAME_Fiche_27_X17_A9 As String
    Dim FRAME_Fiche_27_X18_A9 As String
    Dim FRAME_Fiche_27_X19_A9 As String
    Dim FRAME_Fiche_27_X20_A9 As String
    Dim FRAME_Fiche_27_X21_A9 As String
    Dim FRAME_Fiche_27_X22_A9 As String
    Dim FRAME_Fiche_27_X23_A9 As String
    Dim FRAME_Fiche_27_X24_A9 As String
    Dim FRAME_Fiche_27_X25_A9 As String
    Dim FRAME_Fiche_27_X26_A9 As String

    ''' <summary>
    ''' Fiche 28 declares 37 fields, X01 through X37, so any reference to X38 or higher does not
    ''' compile.
    ''' </summary>
    Dim FRAME_Fiche_28_X01 As String
    Dim FRAME_Fiche_28_X02 As String
    Dim FRAME_Fiche_28_X03 As String
    Dim FRAME_Fiche_28_X04 As String
    Dim FRAME_Fiche_28_X05 As String
    Dim FRAME_Fiche_28_X06 As String
    Dim FRAME_Fiche_28_X07 As String
    Dim FRAME_Fiche_28_X08 As String
    Dim FRAME_Fiche_28_X09 As String
    Dim FRAME_Fiche_28_X10 As String
    Dim FRAME_Fiche_28_X11 As String
    Dim FRAME_Fiche_28_X12 As String
    Dim FRAME_Fiche_28_X13 As String
    Dim FRAME_Fiche_28_X14 As String
    Dim FRAME_Fiche_28_X15 As String
    Dim FRAME_Fiche_28_X16 As String
    Dim FRAME_Fiche_28_X17 As String
    Dim FRAME_Fiche_28_X18 As String
    Dim FRAME_Fiche_28_X19 As String
    Dim FRAME_Fiche_28_X20 As String
    Dim FRAME_Fiche_28_X21 As String
    Dim FRAME_Fiche_28_X22 As String
    Dim FRAME_Fiche_28_X23 As String
    Dim FRAME_Fiche_28_X24 As String
    Dim FRAME_Fiche_28_X25 As String
    Dim FRAME_Fiche_28_X26 As String
    Dim FRAME_Fiche_28_X27 As String
    Dim FRAME_Fiche_28_X28 As String
    Dim FRAME_Fiche_28_X29 As String
    Dim FRAME_Fiche_28_X30 As String
    Dim FRAME_Fiche_28_X31 As String
    Dim FRAME_Fiche_28_X32 As String
    Dim FRAME_Fiche_28_X33 As String
    Dim FRAME_Fiche_28_X34 As String
    Dim FRAME_Fiche_28_X35 As String
    Dim FRAME_Fiche_28_X36 As String
    Dim FRAME_Fiche_28_X37 As String

    ''' <summary>
    ''' Fiche 34 repeats the sixteen-field layout. Its fields are independent of the fiche 22, 23
    ''' and 47 groups of the same size.
    ''' </summary>
    Dim FRAME_Fiche_34_X01 As String
    Dim FRAME_Fiche_34_X02 As String
    Dim FRAME_Fiche_34_X03 As String
    Dim FRAME_Fiche_34_X04 As String
    Dim FRAME_Fiche_34_X05 As String
    Dim FRAME_Fiche_34_X06 As String
    Dim FRAME_Fiche_34_X07 As String
    Dim FRAME_Fiche_34_X08 As String
    Dim FRAME_Fiche_34_X09 As String
    Dim FRAME_Fiche_34_X10 As String
    Dim FRAME_Fiche_34_X11 As String
    Dim FRAME_Fiche_34_X12 As String
    Dim FRAME_Fiche_34_X13 As String
    Dim FRAME_Fiche_34_X14 As String
    Dim FRAME_Fiche_34_X15 As String
    Dim FRAME_Fiche_34_X16 As String

    ''' <summary>
    ''' The last group is fiche 47. Across the fourteen groups, fiches 1, 2, 3, 5, 6, 8, 13, 22, 23,
    ''' 25, 27, 28, 34 and 47, there are 287 FRAME_ fields in all.
    ''' </summary>
    Dim FRAME_Fiche_47_X01 As String
    Dim FRAME_Fiche_47_X02 As String
    Dim FRAME_Fiche_47_X03 As String
    Dim FRAME_Fiche_47_X04 As String
    Dim FRAME_Fiche_47_X05 As String
    Dim FRAME_Fiche_47_X06 As String
    Dim FRAME_Fiche_47_X07 As String
    Dim FRAME_Fiche_47_X08 As String
    Dim FRAME_Fiche_47_X09 As String
    Dim FRAME_Fiche_47_X10 As String
    Dim FRAME_Fiche_47_X11 As String
    Dim FRAME_Fiche_47_X12 As String
    Dim FRAME_Fiche_47_X13 As String
    Dim FRAME_Fiche_47_X14 As String
    Dim FRAME_Fiche_47_X15 As String
    Dim FRAME_Fiche_47_X16 As String

End Class
