/*
 * Builds fixed label layouts on this form for three control units: it appends a hierarchy of
 * TreeNode labels to TreeView1 and, for the ABS layout only, matching rows to DataGridView1,
 * DataGridView2 and DataGridView3. Each method adds three header labels and then one root node per
 * frame, and fills in each frame's children by reaching it through a literal root index. Those
 * indices are right only when TreeView1 has no root nodes at the start of the call, so the tree
 * must be cleared before any of these methods runs. Nothing here reads data; the layout itself is
 * the whole result.
 */
using System;
using System.Windows.Forms;

namespace XR25_PC1_178
{
    public partial class Form4 : Form
    {
        /// <summary>
        /// Lays out seven roots: three header labels at indices 0 to 2 and frames 51, 58, 59, 5A,
        /// 5B and 5F at indices 3 to 8. Frames 51, 58, 59 and 5A also get grid rows. Nothing is
        /// cleared first, so a second call without clearing the tree and grids adds a second copy
        /// of every node and row.
        /// </summary>
        public void tree_ABS_Teves_X06()
        {
            // These three labels must stay first and stay three in number, because every later
            // Nodes[n] lookup counts them. If the tree already held two nodes, this label would
            // land at index 2 and Nodes[3] would be the "Keyword1: F7" node, so the identification
            // children would hang under it.
            TreeView1.Nodes.Add(new TreeNode("Addres: 01"));
            TreeView1.Nodes.Add(new TreeNode("Keyword1: F7"));
            TreeView1.Nodes.Add(new TreeNode("Keyword1: 04"));
            // Root index 3; the Nodes[3] lookups below depend on this node being the fourth root
            // added.
            TreeView1.Nodes.Add(new TreeNode("Trame 51: (identification)"));

            // Seven identification children. Their order matches the index column "0" to "6" of
            // the DataGridView3 rows added next.
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Identification Fonction:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Identification Fourniseur:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Identification SAV:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Identification Logiciel:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Version:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Date de Frabrication:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Date de Service:"));
            // Each Rows.Add passes four cell values in column order: an index, the label, then two
            // cells that start as "-". Rows are appended after any already in the grid.
            DataGridView3.Rows.Add("0", "Identification Fonction", "-", "-");
            DataGridView3.Rows.Add("1", "Identification Fourniseur", "-", "-");
            DataGridView3.Rows.Add("2", "Identification SAV", "-", "-");
            DataGridView3.Rows.Add("3", "Identification Logiciel", "-", "-");
            DataGridView3.Rows.Add("4", "Version", "-", "-");
            DataGridView3.Rows.Add("5", "Date de Frabrication", "-", "-");
            DataGridView3.Rows.Add("6", "Date de Service", "-", "-");

            // Root index 4. It gets eight children, and DataGridView2 gets one row per child in
            // the same order.
            TreeView1.Nodes.Add(new TreeNode("Trame 58: (Defaut M)"));

            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Defaut capteur AVG:"));
            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Defaut capteur AVD:"));
            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Defaut capteur ARG:"));
            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Defaut capteur ARD:"));
            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Defauts electrovannes:"));
            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Defaut tachymetrie:"));
            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Defaut alimentation:"));
            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Defaut calculateur:"));
            // The first cell is "FLGPM1" on all eight rows, so these rows are told apart from the
            // later frame 59 rows only by that tag and by their position in DataGridView2. The
            // third cell starts as "Not Defect".
            DataGridView2.Rows.Add("FLGPM1", "Defaut capteur AVG", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPM1", "Defaut capteur AVD", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPM1", "Defaut capteur ARG", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPM1", "Defaut capteur ARD", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPM1", "Defauts electrovannes", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPM1", "Defaut tachymetrie", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPM1", "Defaut alimentation", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPM1", "Defaut calculateur", "Not Defect", "-");

            // Root index 5. Unlike frame 58 it has a third level: each of its first five children
            // gets eight grandchildren.
            TreeView1.Nodes.Add(new TreeNode("Trame 59: (Defaut P)"));

            // Each child is reached by its position under Nodes[5], so a child must be added
            // before the lines that use Nodes[5].Nodes[k]. Adding it later would send its
            // grandchildren to the wrong parent or throw ArgumentOutOfRangeException.
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Defaut capteur AVG:"));
            TreeView1.Nodes[5].Nodes[0].Nodes.Add(new TreeNode("Defaut CAPTEUR AVG CONT:"));
            TreeView1.Nodes[5].Nodes[0].Nodes.Add(new TreeNode("Defaut CAPTEUR AVG EXTR:"));
            // The "-:" entries keep every sensor node at exactly eight children in fixed slots.
            // Removing one would shift the index of each later entry, such as the "DET" node,
            // which here sits at position 4.
            TreeView1.Nodes[5].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[0].Nodes.Add(new TreeNode("Defaut CAPTEUR AVG DET:"));
            TreeView1.Nodes[5].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[0].Nodes.Add(new TreeNode("-:"));

            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Defaut capteur AVD:"));
            TreeView1.Nodes[5].Nodes[1].Nodes.Add(new TreeNode("Defaut CAPTEUR AVD CONT:"));
            TreeView1.Nodes[5].Nodes[1].Nodes.Add(new TreeNode("Defaut CAPTEUR AVD EXTR:"));
            TreeView1.Nodes[5].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[1].Nodes.Add(new TreeNode("Defaut CAPTEUR AVD DET:"));
            TreeView1.Nodes[5].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[1].Nodes.Add(new TreeNode("-:"));

            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Defaut capteur ARG:"));
            TreeView1.Nodes[5].Nodes[2].Nodes.Add(new TreeNode("Defaut CAPTEUR ARG CONT:"));
            TreeView1.Nodes[5].Nodes[2].Nodes.Add(new TreeNode("Defaut CAPTEUR ARG EXTR:"));
            TreeView1.Nodes[5].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[2].Nodes.Add(new TreeNode("Defaut CAPTEUR ARG DET:"));
            TreeView1.Nodes[5].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[2].Nodes.Add(new TreeNode("-:"));

            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Defaut capteur ARD:"));
            TreeView1.Nodes[5].Nodes[3].Nodes.Add(new TreeNode("Defaut CAPTEUR ARD CONT:"));
            TreeView1.Nodes[5].Nodes[3].Nodes.Add(new TreeNode("Defaut CAPTEUR ARD EXTR:"));
            TreeView1.Nodes[5].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[3].Nodes.Add(new TreeNode("Defaut CAPTEUR ARD DET:"));
            TreeView1.Nodes[5].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes[3].Nodes.Add(new TreeNode("-:"));

            // Child index 4 takes eight grandchildren, one per label combination of ADM/ENT with
            // AVG, AVD, ARG and ARD, in that order.
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Defauts electrovannes:"));
            TreeView1.Nodes[5].Nodes[4].Nodes.Add(new TreeNode("Defaut EV ADM AVG:"));
            TreeView1.Nodes[5].Nodes[4].Nodes.Add(new TreeNode("Defaut EV ADM AVD:"));
            TreeView1.Nodes[5].Nodes[4].Nodes.Add(new TreeNode("Defaut EV ADM ARG:"));
            TreeView1.Nodes[5].Nodes[4].Nodes.Add(new TreeNode("Defaut EV ADM ARD:"));
            TreeView1.Nodes[5].Nodes[4].Nodes.Add(new TreeNode("Defaut EV ENT AVG:"));
            TreeView1.Nodes[5].Nodes[4].Nodes.Add(new TreeNode("Defaut EV ENT AVD:"));
            TreeView1.Nodes[5].Nodes[4].Nodes.Add(new TreeNode("Defaut EV ENT ARG:"));
            TreeView1.Nodes[5].Nodes[4].Nodes.Add(new TreeNode("Defaut EV ENT ARD:"));

            // These last three children of frame 59 (child indices 5 to 7) get no grandchildren.
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Defaut tachymetrie:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Defaut alimentation:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Defaut calculateur:"));
            // These eight rows follow the frame 58 rows in DataGridView2, tagged "FLGPP1" and in
            // the same label order. Grid rows 8 to 15 therefore mirror rows 0 to 7.
            DataGridView2.Rows.Add("FLGPP1", "Defaut capteur AVG", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPP1", "Defaut capteur AVD", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPP1", "Defaut capteur ARG", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPP1", "Defaut capteur ARD", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPP1", "Defauts electrovannes", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPP1", "Defaut tachymetrie", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPP1", "Defaut alimentation", "Not Defect", "-");
            DataGridView2.Rows.Add("FLGPP1", "Defaut calculateur", "Not Defect", "-");

            // Root index 6 with six children. Only the first four, the wheel speeds, get a
            // DataGridView1 row.
            TreeView1.Nodes.Add(new TreeNode("Trame 5A: (system)"));
            TreeView1.Nodes[6].Nodes.Add(new TreeNode("Vitesse roue AVG:"));
            TreeView1.Nodes[6].Nodes.Add(new TreeNode("Vitesse roue AVD:"));
            TreeView1.Nodes[6].Nodes.Add(new TreeNode("Vitesse roue ARG:"));
            TreeView1.Nodes[6].Nodes.Add(new TreeNode("Vitesse roue ARD:"));
            TreeView1.Nodes[6].Nodes.Add(new TreeNode("Information ratation de pompe:"));
            TreeView1.Nodes[6].Nodes.Add(new TreeNode("Etat contacteur de stop:"));
            // The DataGridView1 rows use "#01" to "#04" as the first cell and English labels, in
            // the same AVG, AVD, ARG, ARD order as the tree children above.
            DataGridView1.Rows.Add("#01", "Front Wheel Left Speed", "-", "-");
            DataGridView1.Rows.Add("#02", "Front Wheel Right Speed", "-", "-");
            DataGridView1.Rows.Add("#03", "Rear Wheel Left Speed", "-", "-");
            DataGridView1.Rows.Add("#04", "Rear Wheel Right Speed", "-", "-");            

            // Root index 7 repeats the six child labels of frame 5A, but no grid rows are added
            // for it.
            TreeView1.Nodes.Add(new TreeNode("Trame 5B: (system)"));
            TreeView1.Nodes[7].Nodes.Add(new TreeNode("Vitesse roue AVG:"));
            TreeView1.Nodes[7].Nodes.Add(new TreeNode("Vitesse roue AVD:"));
            TreeView1.Nodes[7].Nodes.Add(new TreeNode("Vitesse roue ARG:"));
            TreeView1.Nodes[7].Nodes.Add(new TreeNode("Vitesse roue ARD:"));
            TreeView1.Nodes[7].Nodes.Add(new TreeNode("Information ratation de pompe:"));
            TreeView1.Nodes[7].Nodes.Add(new TreeNode("Etat contacteur de stop:"));

            // Root index 8, the last root of this layout, with three children and no grid rows.
            TreeView1.Nodes.Add(new TreeNode("Trame 5F: (system)"));
            TreeView1.Nodes[8].Nodes.Add(new TreeNode("Devellope mini:"));
            TreeView1.Nodes[8].Nodes.Add(new TreeNode("Devellope max:"));
            TreeView1.Nodes[8].Nodes.Add(new TreeNode("Devellope reelle:"));
        }

        /// <summary>
        /// Builds a short layout: three header labels at root indices 0 to 2, frame 3150 at index 3
        /// with two children, and frames 3151 and 3152 at indices 4 and 5 with no children. No grid
        /// rows are added.
        /// </summary>
        public void TREE_DIESEL_SAGEM()
        {
            TreeView1.Nodes.Add(new TreeNode("Addres: 7A"));
            TreeView1.Nodes.Add(new TreeNode("Keyword1: 1C"));
            TreeView1.Nodes.Add(new TreeNode("Keyword1: 86"));
            // Root index 3 only when the tree starts empty. The two children below are attached
            // through Nodes[3].
            TreeView1.Nodes.Add(new TreeNode("Trame 3150:"));

            TreeView1.Nodes[3].Nodes.Add(new TreeNode("ECU:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Diag:"));
            // Frames 3151 and 3152 are added after the Nodes[3] children, so adding them earlier
            // would not change the root indices. They get no children here.
            TreeView1.Nodes.Add(new TreeNode("Trame 3151:"));
            TreeView1.Nodes.Add(new TreeNode("Trame 3152:"));
        }

        /// <summary>
        /// Builds a layout for a unit using six roots. There are three header labels, frame 3150 at
        /// index 3 with four children, frame 3151 at index 4 with six state nodes of eight children
        /// each, and frame 3152 at index 5 with eleven children. No grid rows are added.
        /// </summary>
        public void TREE_TA_A42()
        {
            TreeView1.Nodes.Add(new TreeNode("Addres: 6E"));
            TreeView1.Nodes.Add(new TreeNode("Keyword1: 7A"));
            TreeView1.Nodes.Add(new TreeNode("Keyword1: 85"));
            // Root index 3, the parent of the four identification children added through Nodes[3].
            TreeView1.Nodes.Add(new TreeNode("Trame 3150 (identification) :"));

            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Reference Renault:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Numero client:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Numero application:"));
            TreeView1.Nodes[3].Nodes.Add(new TreeNode("Numero version soft:"));

            // Root index 4. Its children are each reached as Nodes[4].Nodes[k], so each "EtatN:"
            // node must be added before its own eight children.
            TreeView1.Nodes.Add(new TreeNode("Trame 3151:"));

            // "Etat1:" through "Etat6:" sit at child indices 0 to 5, and each gets exactly eight
            // "-:" children. For example, "Etat3:" is Nodes[4].Nodes[2], and its children are
            // reached as Nodes[4].Nodes[2].Nodes[0] to [7].
            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Etat1:"));
            // The eight "-:" children give each state node eight fixed slots, indexed 0 to 7.
            TreeView1.Nodes[4].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[0].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[0].Nodes.Add(new TreeNode("-:"));

            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Etat2:"));
            TreeView1.Nodes[4].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[1].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[1].Nodes.Add(new TreeNode("-:"));

            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Etat3:"));
            TreeView1.Nodes[4].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[2].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[2].Nodes.Add(new TreeNode("-:"));

            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Etat4:"));
            TreeView1.Nodes[4].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[3].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[3].Nodes.Add(new TreeNode("-:"));

            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Etat5:"));
            TreeView1.Nodes[4].Nodes[4].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[4].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[4].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[4].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[4].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[4].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[4].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[4].Nodes.Add(new TreeNode("-:"));

            TreeView1.Nodes[4].Nodes.Add(new TreeNode("Etat6:"));
            TreeView1.Nodes[4].Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[4].Nodes[5].Nodes.Add(new TreeNode("-:"));

            // Root index 5, the last root. Its eleven children are added directly, with no deeper
            // level.
            TreeView1.Nodes.Add(new TreeNode("Trame 3152:"));
            // The order fixes each child's index: two "-:" entries at 0 and 1, named values at 2
            // to 7 ("Oil pressure:" at 2 through "Battery voltage:" at 7), then three "-:" entries
            // at 8 to 10.
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Oil pressure:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Oil temperature:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("RPM out:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("RPM motor:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("RPM turbine:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("Battery voltage:"));
            // These trailing "-:" entries bring the child count of frame 3152 to eleven. Removing
            // them leaves the indices of the named entries unchanged.
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("-:"));
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("-:"));     
            TreeView1.Nodes[5].Nodes.Add(new TreeNode("-:"));
        }
    }
}
