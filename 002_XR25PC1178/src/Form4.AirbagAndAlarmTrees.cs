/*
 * Builds the labelled layout of the airbag unit's diagnostic frames on the form's tree view, then
 * copies those labels into several data grids. tree_AIRBAG adds six root nodes in a fixed order:
 * the address, two keywords, and frames 3150, 3151 and 3152. Each frame node carries its field
 * labels and its eight-label flag groups. The method then walks that tree by hard-coded indices to
 * fill DataGridView1, DataGridView2, DataGridView3 and DataGridView5, and AddFlagRows turns each
 * flag group into eight DataGridView2 rows. tree_ALARM adds only the alarm unit's address, keyword
 * and identification nodes. The grid code depends on the exact order and count of the nodes added
 * before it, so the tree and grid parts must change together.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace XR25_PC1_178
{
    public partial class Form4 : Form
    {
        /// <summary>
        /// The root indices 3, 4 and 5 used at the end assume TreeView1 had no root nodes when this
        /// runs. If it runs twice, or after tree_ALARM, those indices land on other nodes and the
        /// grid loops read the wrong labels or throw.
        /// </summary>
        public void tree_AIRBAG()
        {
            // The address and keyword roots are leaves. nd is first used as a parent at the frame
            // 3150 node, which becomes root index 3.
            var nd = TreeView1.Nodes.Add("Addres: 2C");
            nd = TreeView1.Nodes.Add("Keyword1: 43");
            nd = TreeView1.Nodes.Add("Keyword2: 07");
            // Frame 3150 has 14 children at indices 0–13. The system configuration group is at 6
            // and the system state group is at 11, and each holds eight labels; the DataGridView3
            // and DataGridView5 loops below rely on these counts and positions.
            nd = TreeView1.Nodes.Add("Trame 3150: (identification)");
            nd.Nodes.Add("Selection mode diagnostique:");
            nd.Nodes.Add("Selection salve 1:");
            nd.Nodes.Add("Numero fournisseur:");
            nd.Nodes.Add("Version electronique et logiciele:");
            nd.Nodes.Add("No Renault:");
            nd.Nodes.Add("Indice No Renault:");
            var nd2 = nd.Nodes.Add("Configuration du systeme:");
            nd2.Nodes.Add("Airbag lateral passager:");
            nd2.Nodes.Add("Airbag lateral conducteur:");
            nd2.Nodes.Add("Satellite passager:");
            nd2.Nodes.Add("Satellite conducteur:");
            nd2.Nodes.Add("Passager avant:");
            nd2.Nodes.Add("Airbag frontal passager:");
            nd2.Nodes.Add("Airbag frontal conducteur:");
            nd2.Nodes.Add("Pretensioneurs avant:");
            nd.Nodes.Add("Type vehicule hote:");
            nd.Nodes.Add("Your EEPROM:");
            nd.Nodes.Add("Mois EEPROM:");
            nd.Nodes.Add("Anneé EEPROM:");
            var nd3 = nd.Nodes.Add("Etat du systeme:");
            // The "---:" and later "-:" entries keep every group at exactly eight children.
            // Removing one shifts the remaining labels and makes the 0–7 grid loops throw.
            nd3.Nodes.Add("---:");
            nd3.Nodes.Add("EEPROM Modifee:");
            nd3.Nodes.Add("---:");
            nd3.Nodes.Add("Boitier verouille apres crash:");
            nd3.Nodes.Add("Boitier verouille sur demande:");
            nd3.Nodes.Add("Voyant allume au moment du choc:");
            nd3.Nodes.Add("Pannes fugitives memorisees:");
            nd3.Nodes.Add("Pannes permanentes memorisees:");
            nd.Nodes.Add("Nombre de effacement de EEPROM:");
            nd.Nodes.Add("Nombre de parametres de mise a feu:");
            // Frame 3151 becomes root index 4. Children 0 and 1 are selection labels. Children 2–8
            // are permanent-fault groups, and children 9–15 are transient groups, with the DPP
            // interpretation group at 14.
            nd = TreeView1.Nodes.Add("Trame 3151: (Defaut)");
            nd.Nodes.Add("Selection du mode diagnostique:");
            nd.Nodes.Add("Selection de salve no 2:");
            // nd2 is reused for each group. Each permanent group here has a transient group
            // further down with the same eight labels in the same order.
            nd2 = nd.Nodes.Add("Etat defauts permanents des lignes airbags fronteux:");
            nd2.Nodes.Add("Airbag frontal passager cc0:");
            nd2.Nodes.Add("Airbag frontal passager cc1:");
            nd2.Nodes.Add("Airbag frontal passager co:");
            nd2.Nodes.Add("Airbag frontal passager cc:");
            nd2.Nodes.Add("Airbag frontal conducteur cc0:");
            nd2.Nodes.Add("Airbag frontal conducteur cc1:");
            nd2.Nodes.Add("Airbag frontal conducteur co:");
            nd2.Nodes.Add("Airbag frontal conducteur cc:");
            nd2 = nd.Nodes.Add("Etat defauts permanents des lignes airbags lateral:");
            nd2.Nodes.Add("Airbag lateral passager cc0:");
            nd2.Nodes.Add("Airbag lateral passager cc1:");
            nd2.Nodes.Add("Airbag lateral passager co:");
            nd2.Nodes.Add("Airbag lateral passager cc:");
            nd2.Nodes.Add("Airbag lateral conducteur cc0:");
            nd2.Nodes.Add("Airbag lateral conducteur cc1:");
            nd2.Nodes.Add("Airbag lateral conducteur co:");
            nd2.Nodes.Add("Airbag lateral conducteur cc:");
            nd2 = nd.Nodes.Add("Etat defauts permanents des lignes prentensioneurs:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Pretensionneurs cc0:");
            nd2.Nodes.Add("Pretensionneurs cc1:");
            nd2.Nodes.Add("Pretensionneurs co:");
            nd2.Nodes.Add("Pretensionneurs cc:");
            nd2 = nd.Nodes.Add("Etat defauts permanents internes:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Anomalie electronique interne:");
            nd2.Nodes.Add("Trop de micro coupures:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Tension hors gamme:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2 = nd.Nodes.Add("Etat defauts permanents systeme DPP:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Erreur communication DPP:");
            nd2.Nodes.Add("Defaut capteur 3:");
            nd2.Nodes.Add("Defaut capteur 2:");
            nd2.Nodes.Add("Defaut capteur 1:");
            nd2.Nodes.Add("Defaut alimentation DPP:");
            nd2.Nodes.Add("Defaut boitier DPP:");
            nd2 = nd.Nodes.Add("Etat defauts permanents configuration:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Configuré satellite passager sans airbag lateral passager:");
            nd2.Nodes.Add("Configuré satellite conducteur sans airbag lateral conducteur:");
            nd2.Nodes.Add("Satellite passager sur boitier configuré sans:");
            nd2.Nodes.Add("Satellite conducteur sur boitier configuré sans:");
            nd2.Nodes.Add("Configuré avec DPP sans airbag passager:");
            nd2.Nodes.Add("DPP sur boitier configuré sans DPP:");
            nd2.Nodes.Add("Configuration des allumeurs:");
            nd2 = nd.Nodes.Add("Etat defauts permanents satellites avant:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Ligne PWM pertubée coté passager:");
            nd2.Nodes.Add("Pas de communication avec satellite passager:");
            nd2.Nodes.Add("Defaut boitier satellite passager:");
            nd2.Nodes.Add("Ligne PWM pertubée cotée conducteur:");
            nd2.Nodes.Add("Pas de communication avec satellite conducteur:");
            nd2.Nodes.Add("Defaut boitier satellite conducteur:");
            nd2 = nd.Nodes.Add("Etat defauts fugitives des lignes airbags fronteux:");
            nd2.Nodes.Add("Airbag frontal passager cc0:");
            nd2.Nodes.Add("Airbag frontal passager cc1:");
            nd2.Nodes.Add("Airbag frontal passager co:");
            nd2.Nodes.Add("Airbag frontal passager cc:");
            nd2.Nodes.Add("Airbag frontal conducteur cc0:");
            nd2.Nodes.Add("Airbag frontal conducteur cc1:");
            nd2.Nodes.Add("Airbag frontal conducteur co:");
            nd2.Nodes.Add("Airbag frontal conducteur cc:");
            nd2 = nd.Nodes.Add("Etat defauts fugitives des lignes airbags lateral:");
            nd2.Nodes.Add("Airbag lateral passager cc0:");
            nd2.Nodes.Add("Airbag lateral passager cc1:");
            nd2.Nodes.Add("Airbag lateral passager co:");
            nd2.Nodes.Add("Airbag lateral passager cc:");
            nd2.Nodes.Add("Airbag lateral conducteur cc0:");
            nd2.Nodes.Add("Airbag lateral conducteur cc1:");
            nd2.Nodes.Add("Airbag lateral conducteur co:");
            nd2.Nodes.Add("Airbag lateral conducteur cc:");
            nd2 = nd.Nodes.Add("Etat defauts fugitives des lignes prentensioneurs:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Pretensionneurs cc0:");
            nd2.Nodes.Add("Pretensionneurs cc1:");
            nd2.Nodes.Add("Pretensionneurs co:");
            nd2.Nodes.Add("Pretensionneurs cc:");
            nd2 = nd.Nodes.Add("Etat defauts fugitives internes:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Anomalie electronique interne:");
            nd2.Nodes.Add("Trop de micro coupures:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Tension hors gamme:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2 = nd.Nodes.Add("Etat defauts fugitives systeme DPP:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Erreur communication DPP:");
            nd2.Nodes.Add("Defaut capteur 3:");
            nd2.Nodes.Add("Defaut capteur 2:");
            nd2.Nodes.Add("Defaut capteur 1:");
            nd2.Nodes.Add("Defaut alimentation DPP:");
            nd2.Nodes.Add("Defaut DPP:");
            nd2 = nd.Nodes.Add("Interprétation du systeme DPP:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Siege enfant mal positioné:");
            nd2.Nodes.Add("Faible charge détectée:");
            nd2.Nodes.Add("Siege enfant dos a la route:");
            nd2.Nodes.Add("Siege vide:");
            nd2.Nodes.Add("Siege enfant face a la route:");
            nd2.Nodes.Add("Passager présant:");
            nd2 = nd.Nodes.Add("Etat defauts fugitives satellites avant:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Ligne PWM pertubée coté passager:");
            nd2.Nodes.Add("Pas de communication avec satellite passager:");
            nd2.Nodes.Add("Defaut boitier satellite passager:");
            nd2.Nodes.Add("Ligne PWM pertubée cotée conducteur:");
            nd2.Nodes.Add("Pas de communication avec satellite conducteur:");
            nd2.Nodes.Add("Defaut boitier satellite conducteur:");
            // Frame 3152 becomes root index 5. Children 2–4 are eight-label groups, followed by 19
            // single measurements at indices 5–23 that have no children.
            nd = TreeView1.Nodes.Add("Trame 3152: (Defaut internes)");
            nd.Nodes.Add("Selection du mode diagnostique:");
            nd.Nodes.Add("Selection de salve no 3:");
            nd2 = nd.Nodes.Add("Etat defauts internes calculateur no 1:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Defaut chien de garde extern:");
            nd2.Nodes.Add("Defaut EEPROM:");
            nd2.Nodes.Add("Defaut RAM:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Defaut C condensateur systeme:");
            nd2.Nodes.Add("Defaut Vc energie systeme:");
            nd2 = nd.Nodes.Add("Etat defauts internes calculateur no 2:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Defaut transistor pretensionneur passager:");
            nd2.Nodes.Add("Defaut transistor pretensionneur conducteur:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Defaut transistor airbag passager:");
            nd2.Nodes.Add("Defaut transistor airbag conducteur:");
            nd2 = nd.Nodes.Add("Etat des capteurs:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("-:");
            nd2.Nodes.Add("Arming sensor hors gamma ou defaillant:");
            nd2.Nodes.Add("Accellerometer hors gamma ou defaillant:");
            nd2.Nodes.Add("-:");
            nd.Nodes.Add("Tension reserve d'energie airbag + pretensionneur:");
            nd.Nodes.Add("Capacite condensateur reserve d'energie airbag + pretensionneur:");
            nd.Nodes.Add("Impendance airbag conducteur:");
            nd.Nodes.Add("Fuites au 12V airbag conducteur:");
            nd.Nodes.Add("Fuites au 0V airbag conducteur:");
            nd.Nodes.Add("Impendance airbag passager:");
            nd.Nodes.Add("Fuites au 12V airbag passager:");
            nd.Nodes.Add("Fuites au 0V airbag passager:");
            nd.Nodes.Add("Impendance airbag lateral conducteur:");
            nd.Nodes.Add("Fuites au 12V airbag lateral conducteur:");
            nd.Nodes.Add("Fuites au 0V airbag lateral conducteur:");
            nd.Nodes.Add("Impendance airbag lateral passager:");
            nd.Nodes.Add("Fuites au 12V airbag lateral passager:");
            nd.Nodes.Add("Fuites au 0V airbag lateral passager:");
            nd.Nodes.Add("Fuites au 12V pretensioneur passager:");
            nd.Nodes.Add("Fuites au 0V pretensioneur passager:");
            nd.Nodes.Add("Consommation temoin d'álerte:");
            nd.Nodes.Add("Fuite temoin d'álerte:");
            nd.Nodes.Add("Tension d'alimenation +APC:");

            // Copies the 19 measurement labels into DataGridView1, with row numbers starting at 1.
            // For example, e=5 gives row 1 "Tension reserve d'energie...", and e=23 gives row 19
            // "Tension d'alimenation +APC:".
            for (int e = 5; e <= 23; e++)
            {
                // Each row's third and fourth columns start as "-".
                DataGridView1.Rows.Add(e - 4, TreeView1.Nodes[5].Nodes[e].Text, "-", "-");
            }

            // Seventeen flag groups fill DataGridView2 with eight rows each, 136 rows in all.
            // FLGPP1–7 take frame 3151 children 2–8, and FLGPM1–7 take children 9–15, so FLGPM6 is
            // the DPP interpretation group. FLGPP8–10 take the three groups of frame 3152.
            AddFlagRows("FLGPP1", TreeView1.Nodes[4].Nodes[2]);
            AddFlagRows("FLGPP2", TreeView1.Nodes[4].Nodes[3]);
            AddFlagRows("FLGPP3", TreeView1.Nodes[4].Nodes[4]);
            AddFlagRows("FLGPP4", TreeView1.Nodes[4].Nodes[5]);
            AddFlagRows("FLGPP5", TreeView1.Nodes[4].Nodes[6]);
            AddFlagRows("FLGPP6", TreeView1.Nodes[4].Nodes[7]);
            AddFlagRows("FLGPP7", TreeView1.Nodes[4].Nodes[8]);
            AddFlagRows("FLGPM1", TreeView1.Nodes[4].Nodes[9]);
            AddFlagRows("FLGPM2", TreeView1.Nodes[4].Nodes[10]);
            AddFlagRows("FLGPM3", TreeView1.Nodes[4].Nodes[11]);
            AddFlagRows("FLGPM4", TreeView1.Nodes[4].Nodes[12]);
            AddFlagRows("FLGPM5", TreeView1.Nodes[4].Nodes[13]);
            AddFlagRows("FLGPM6", TreeView1.Nodes[4].Nodes[14]);
            AddFlagRows("FLGPM7", TreeView1.Nodes[4].Nodes[15]);
            AddFlagRows("FLGPP8", TreeView1.Nodes[5].Nodes[2]);
            AddFlagRows("FLGPP9", TreeView1.Nodes[5].Nodes[3]);
            AddFlagRows("FLGPP10", TreeView1.Nodes[5].Nodes[4]);

            // Lists all 14 top-level labels of frame 3150 in DataGridView3, numbered 1–14. The
            // configuration and state group labels appear as single rows here, without their
            // children.
            for (int e = 1; e <= 14; e++)
            {
                DataGridView3.Rows.Add(e, TreeView1.Nodes[3].Nodes[e - 1].Text, "-", "-");
            }

            for (int e = 0; e <= 7; e++)
            {
                // Conversion.Str adds a leading space before non-negative numbers, so the first
                // row name is "conf 0", not "conf0". DataGridView5 gets eight conf rows from the
                // configuration group, then eight etat rows from the state group.
                DataGridView5.Rows.Add("conf" + Conversion.Str(e), TreeView1.Nodes[3].Nodes[6].Nodes[e].Text, "-", "binary");
            }

            for (int e = 0; e <= 7; e++)
            {
                // Same naming as above: "etat 0" through "etat 7", taken from child 11 of frame
                // 3150.
                DataGridView5.Rows.Add("etat" + Conversion.Str(e), TreeView1.Nodes[3].Nodes[11].Nodes[e].Text, "-", "binary");
            }
        }

        /// <summary>
        /// Adds one DataGridView2 row for each of the group's children 0–7, each tagged with
        /// flagName, "-" and "binary". The "-:" placeholder children still produce rows, so each
        /// flag name always spans eight consecutive rows. A group with fewer than eight children
        /// makes the Nodes indexer throw ArgumentOutOfRangeException, and any children past the
        /// eighth are ignored.
        /// </summary>
        private void AddFlagRows(string flagName, TreeNode group)
        {
            for (int e = 0; e <= 7; e++)
            {
                DataGridView2.Rows.Add(flagName, group.Nodes[e].Text, "-", "binary");
            }
        }

        /// <summary>
        /// Adds the alarm unit's address, two keyword nodes and an identification frame node with
        /// no children. No grid rows are filled here.
        /// </summary>
        public void tree_ALARM()
        {
            var nd = TreeView1.Nodes.Add("Addres: 38");
            nd = TreeView1.Nodes.Add("Keyword1: 2A");
            nd = TreeView1.Nodes.Add("Keyword2: 07");
            nd = TreeView1.Nodes.Add("Trame 3150: (identification)");
        }
    }
}
