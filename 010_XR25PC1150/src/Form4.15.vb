' Adds a fixed heading to TreeView1 with six child labels beneath it, in the order shown.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Public Sub Tree_DAV_X54_X56()
        TreeView1.Nodes.Add("Trame 3150:")
        ' Nodes(0) is the first top-level node, so these labels land under the new heading only if
        ' TreeView1 was empty beforehand.
        TreeView1.Nodes(0).Nodes.Add("ECU:")
        TreeView1.Nodes(0).Nodes.Add("Diag:")
        TreeView1.Nodes(0).Nodes.Add("Supplier:")
        TreeView1.Nodes(0).Nodes.Add("Hardware:")
        TreeView1.Nodes(0).Nodes.Add("Program:")
        TreeView1.Nodes(0).Nodes.Add("Version:")
    End Sub

End Class
