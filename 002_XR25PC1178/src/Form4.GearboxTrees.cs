/*
 * Fills TreeView1 and DataGridView3 with a fixed identification layout for a device entry: three
 * root labels, a "Trame 3150" node holding eight child labels, and two more frame nodes. The grid
 * gets one row per child label, with "-" placeholders in its last two columns. Both methods have
 * the same body and only add items, so calling one twice doubles the entries.
 */
namespace XR25_PC1_178 {
    using System;
    
    
    public partial class Form4 : System.Windows.Forms.Form {
        public void tree_BVA_M42() {
            this.TreeView1.Nodes.Add("Addres: 6E");
            this.TreeView1.Nodes.Add("Keyword1: 57");
            this.TreeView1.Nodes.Add("Keyword1: 85");
            this.TreeView1.Nodes.Add("Trame 3150: (identification)");
            // Nodes[3] is the "Trame 3150" node only when TreeView1 was empty on entry; if it
            // already held nodes, these eight children go under a different root node.
            this.TreeView1.Nodes[3].Nodes.Add("Reference Renault:");
            this.TreeView1.Nodes[3].Nodes.Add("Code ITG:");
            this.TreeView1.Nodes[3].Nodes.Add("No Hardware:");
            this.TreeView1.Nodes[3].Nodes.Add("No Logiciel:");
            this.TreeView1.Nodes[3].Nodes.Add("No Version:");
            this.TreeView1.Nodes[3].Nodes.Add("No Calibration:");
            this.TreeView1.Nodes[3].Nodes.Add("Configuration:");
            this.TreeView1.Nodes[3].Nodes.Add("Version:");
            // Rows follow the child labels in the same order, numbered "0" to "7" in the first
            // column.
            this.DataGridView3.Rows.Add("0", "Reference Renault", "-", "-");
            this.DataGridView3.Rows.Add("1", "Code ITG", "-", "-");
            this.DataGridView3.Rows.Add("2", "No Hardware", "-", "-");
            this.DataGridView3.Rows.Add("3", "No Logiciel", "-", "-");
            this.DataGridView3.Rows.Add("4", "No Version", "-", "-");
            this.DataGridView3.Rows.Add("5", "No Calibration", "-", "-");
            this.DataGridView3.Rows.Add("6", "Configuration", "-", "-");
            this.DataGridView3.Rows.Add("7", "Version", "-", "-");
            // Added after the children, so on an empty tree these become root indices 4 and 5,
            // with no child nodes.
            this.TreeView1.Nodes.Add("Trame 3151:");
            this.TreeView1.Nodes.Add("Trame 3152:");
        }
        
        /// <summary>
        /// Same layout as tree_BVA_M42, with the same rule that TreeView1 must start empty for the
        /// Nodes[3] children to land under "Trame 3150".
        /// </summary>
        public void tree_BVA_M43() {
            this.TreeView1.Nodes.Add("Addres: 6E");
            this.TreeView1.Nodes.Add("Keyword1: 57");
            this.TreeView1.Nodes.Add("Keyword1: 85");
            this.TreeView1.Nodes.Add("Trame 3150: (identification)");
            this.TreeView1.Nodes[3].Nodes.Add("Reference Renault:");
            this.TreeView1.Nodes[3].Nodes.Add("Code ITG:");
            this.TreeView1.Nodes[3].Nodes.Add("No Hardware:");
            this.TreeView1.Nodes[3].Nodes.Add("No Logiciel:");
            this.TreeView1.Nodes[3].Nodes.Add("No Version:");
            this.TreeView1.Nodes[3].Nodes.Add("No Calibration:");
            this.TreeView1.Nodes[3].Nodes.Add("Configuration:");
            this.TreeView1.Nodes[3].Nodes.Add("Version:");
            this.DataGridView3.Rows.Add("0", "Reference Renault", "-", "-");
            this.DataGridView3.Rows.Add("1", "Code ITG", "-", "-");
            this.DataGridView3.Rows.Add("2", "No Hardware", "-", "-");
            this.DataGridView3.Rows.Add("3", "No Logiciel", "-", "-");
            this.DataGridView3.Rows.Add("4", "No Version", "-", "-");
            this.DataGridView3.Rows.Add("5", "No Calibration", "-", "-");
            this.DataGridView3.Rows.Add("6", "Configuration", "-", "-");
            this.DataGridView3.Rows.Add("7", "Version", "-", "-");
            this.TreeView1.Nodes.Add("Trame 3151:");
            this.TreeView1.Nodes.Add("Trame 3152:");
        }
    }
}
