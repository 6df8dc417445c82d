/*
 * Builds a fixed, labelled hierarchy in TreeView1: root nodes for a few header entries and for
 * each frame ("Trame" plus a code), with field labels beneath them, some grouped under Etat or
 * Defaut nodes that each hold per-flag leaves. The tree holds only label text; no values are
 * written into any node here. After the tree is built, the labels of frame 3150 are copied into
 * DataGridView3 and the nine Etat groups of frame 3151 into DataGridView5, one grid row per label.
 * Every node is reached by its numeric position rather than by a stored reference, so the order of
 * the Add calls is what ties each later lookup to the right node.
 */
namespace XR25_PC1_178
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.Windows.Forms;

    public partial class Form4
    {
        /// <summary>
        /// Expects TreeView1 to have no root nodes when called, because every path below is an
        /// absolute position such as Nodes[4].Nodes[2]. On a second call the new roots land at
        /// index 14 and beyond while each Nodes[n] path still reaches the first set, so children
        /// are appended to the existing nodes, the new frame nodes stay empty and both grids
        /// receive duplicate rows.
        /// </summary>
        public void Tree_Ubic()
        {
            // The first three roots take indices 0, 1 and 2; adding or removing one of them shifts
            // every later Nodes[n] lookup by one, so the loops at the end would read the wrong
            // subtree or throw ArgumentOutOfRangeException.
            this.TreeView1.Nodes.Add("Addres: AE");
            this.TreeView1.Nodes.Add("Keyword1: 49");
            // TreeView allows sibling nodes with identical text, so this and the previous root
            // stay separate nodes at indices 1 and 2.
            this.TreeView1.Nodes.Add("Keyword1: 86");
            
            // Becomes root index 3. Its eleven children are read back later by positions 0 to 10
            // in the DataGridView3 loop, so the child count here and that loop's upper bound of 11
            // have to change together.
            this.TreeView1.Nodes.Add("Trame 3150 (identification) :");
            // Nodes[3] resolves to the node added just above only because exactly three roots
            // precede it; TreeNodeCollection indexes by insertion order.
            this.TreeView1.Nodes[3].Nodes.Add("Reference Renault:");
            this.TreeView1.Nodes[3].Nodes.Add("Numero client:");
            this.TreeView1.Nodes[3].Nodes.Add("Numero application:");
            this.TreeView1.Nodes[3].Nodes.Add("Numero version soft:");
            this.TreeView1.Nodes[3].Nodes.Add("Indicateur Siemens:");
            this.TreeView1.Nodes[3].Nodes.Add("Indicateur Renault:");
            this.TreeView1.Nodes[3].Nodes.Add("MSB Checksum:");
            this.TreeView1.Nodes[3].Nodes.Add("LSB Checksum:");
            // The trailing "Octet libre:" children are ordinary entries and count toward the
            // eleven rows copied into DataGridView3.
            this.TreeView1.Nodes[3].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[3].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[3].Nodes.Add("Octet libre:");
            
            // Root index 4. Unlike 3150, its direct children are grouping nodes Etat1 to Etat9 at
            // child indices 0 to 8, and each group's eight leaves are added right after the group
            // itself.
            this.TreeView1.Nodes.Add("Trame 3151:");
            // Add always appends, so the order in which the Etat nodes are added, not when their
            // leaves are added, fixes each Etat's child index under Nodes[4].
            this.TreeView1.Nodes[4].Nodes.Add("Etat1:");
            // The "-:" leaves fill positions that carry no label so the group still has eight
            // children; the ETAT1 loop reads leaves 0 to 7 and would throw if any of them were
            // dropped.
            this.TreeView1.Nodes[4].Nodes[0].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[0].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[0].Nodes.Add("Etat bouton monteé LVE:");
            this.TreeView1.Nodes[4].Nodes[0].Nodes.Add("Etat bouton descenteé LVE:");
            this.TreeView1.Nodes[4].Nodes[0].Nodes.Add("Présence du APC:");
            this.TreeView1.Nodes[4].Nodes[0].Nodes.Add("Etat de capteur pression huile:");
            this.TreeView1.Nodes[4].Nodes[0].Nodes.Add("Etat bouton phare brise chauffant:");
            this.TreeView1.Nodes[4].Nodes[0].Nodes.Add("Etat bouton degrivage lunette:");
                         
            // Etat2 lands at child index 1 of Nodes[4], matching the Nodes[4].Nodes[1] path used
            // both by its leaves below and by the ETAT2 loop.
            this.TreeView1.Nodes[4].Nodes.Add("Etat2:");
            this.TreeView1.Nodes[4].Nodes[1].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[1].Nodes.Add("Etat bouton lave vitre arriere:");
            this.TreeView1.Nodes[4].Nodes[1].Nodes.Add("Etat bouton lave vitre avant:");
            this.TreeView1.Nodes[4].Nodes[1].Nodes.Add("Etat manette essuie vitre arriere:");
            this.TreeView1.Nodes[4].Nodes[1].Nodes.Add("Manette evav en position GV:");
            this.TreeView1.Nodes[4].Nodes[1].Nodes.Add("Manette evav en position PV:");
            this.TreeView1.Nodes[4].Nodes[1].Nodes.Add("Manette evav en position arret:");
            this.TreeView1.Nodes[4].Nodes[1].Nodes.Add("Etat arret fixe EV avant:");
            
            this.TreeView1.Nodes[4].Nodes.Add("Etat3:");
            this.TreeView1.Nodes[4].Nodes[2].Nodes.Add("Vehicule condamne:");
            this.TreeView1.Nodes[4].Nodes[2].Nodes.Add("Condamnation automatique:");
            this.TreeView1.Nodes[4].Nodes[2].Nodes.Add("Etat bouton decondamnation:");
            this.TreeView1.Nodes[4].Nodes[2].Nodes.Add("Etat bouton condamnation:");
            this.TreeView1.Nodes[4].Nodes[2].Nodes.Add("Source cond ou decond TRF:");
            this.TreeView1.Nodes[4].Nodes[2].Nodes.Add("Etat module malle en E64:");
            this.TreeView1.Nodes[4].Nodes[2].Nodes.Add("Portes arriere ou avant:");
            this.TreeView1.Nodes[4].Nodes[2].Nodes.Add("Portes avant:");
            
            this.TreeView1.Nodes[4].Nodes.Add("Etat4:");
            this.TreeView1.Nodes[4].Nodes[3].Nodes.Add("Doublement frequence clignot:");
            this.TreeView1.Nodes[4].Nodes[3].Nodes.Add("Marche arrierre enclenchee:");
            this.TreeView1.Nodes[4].Nodes[3].Nodes.Add("Etat manette clignotant droite:");
            this.TreeView1.Nodes[4].Nodes[3].Nodes.Add("Etat manette clignotant gauche:");
            this.TreeView1.Nodes[4].Nodes[3].Nodes.Add("Etat manette cde feux de route:");
            this.TreeView1.Nodes[4].Nodes[3].Nodes.Add("Etat bouton detresse:");
            this.TreeView1.Nodes[4].Nodes[3].Nodes.Add("Etat manette cde feux de lanternes:");
            this.TreeView1.Nodes[4].Nodes[3].Nodes.Add("Etat manette cde feux de croisement:");
            
            this.TreeView1.Nodes[4].Nodes.Add("Etat5:");
            this.TreeView1.Nodes[4].Nodes[4].Nodes.Add("Emett RF cle 4 initialise:");
            this.TreeView1.Nodes[4].Nodes[4].Nodes.Add("Cle 4 avec emett RF:");
            this.TreeView1.Nodes[4].Nodes[4].Nodes.Add("Emett RF cle 3 initialise:");
            this.TreeView1.Nodes[4].Nodes[4].Nodes.Add("Cle 3 avec emett RF:");
            this.TreeView1.Nodes[4].Nodes[4].Nodes.Add("Emett RF cle 2 initialise:");
            this.TreeView1.Nodes[4].Nodes[4].Nodes.Add("Cle 2 avec emett RF:");
            this.TreeView1.Nodes[4].Nodes[4].Nodes.Add("Emett RF cle 1 initialise:");
            this.TreeView1.Nodes[4].Nodes[4].Nodes.Add("Cle 1 avec emett RF:");
            
            // Two labelled leaves after six "-:" fillers keep the eight-child count the ETAT6 loop
            // relies on.
            this.TreeView1.Nodes[4].Nodes.Add("Etat6:");
            this.TreeView1.Nodes[4].Nodes[5].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[5].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[5].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[5].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[5].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[5].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[5].Nodes.Add("Nb cles RF a sync OK:");
            this.TreeView1.Nodes[4].Nodes[5].Nodes.Add("Nb cles RF a appr OK:");
            
            this.TreeView1.Nodes[4].Nodes.Add("Etat7:");
            this.TreeView1.Nodes[4].Nodes[6].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[6].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[6].Nodes.Add("Cyclage lent alim RF:");
            this.TreeView1.Nodes[4].Nodes[6].Nodes.Add("Cle RF toujours synchro:");
            this.TreeView1.Nodes[4].Nodes[6].Nodes.Add("Cle RF desynchro:");
            this.TreeView1.Nodes[4].Nodes[6].Nodes.Add("Bouton RF en defaut:");
            this.TreeView1.Nodes[4].Nodes[6].Nodes.Add("Ident RF inconnu:");
            this.TreeView1.Nodes[4].Nodes[6].Nodes.Add("Reception RF quelconque:");
            
            // Etat8 is child index 7; its first leaf is a "-:" filler followed by seven labelled
            // leaves.
            this.TreeView1.Nodes[4].Nodes.Add("Etat8:");
            this.TreeView1.Nodes[4].Nodes[7].Nodes.Add("-:");
            this.TreeView1.Nodes[4].Nodes[7].Nodes.Add("Cle presentee possede RF:");
            this.TreeView1.Nodes[4].Nodes[7].Nodes.Add("Cle presnetee est master:");
            this.TreeView1.Nodes[4].Nodes[7].Nodes.Add("Serial number de cles est valide:");
            this.TreeView1.Nodes[4].Nodes[7].Nodes.Add("Code cle valide:");
            this.TreeView1.Nodes[4].Nodes[7].Nodes.Add("Erreur coherence response cle:");
            this.TreeView1.Nodes[4].Nodes[7].Nodes.Add("Code cle recu:");
            this.TreeView1.Nodes[4].Nodes[7].Nodes.Add("Cle absent:");
            
            // Etat9 is the last group, child index 8; the ETAT9 loop at the end is the only code
            // here that reads its leaves back.
            this.TreeView1.Nodes[4].Nodes.Add("Etat9:");
            this.TreeView1.Nodes[4].Nodes[8].Nodes.Add("Defaut ecriture EEPROM:");
            this.TreeView1.Nodes[4].Nodes[8].Nodes.Add("Code depannage reconnu:");
            this.TreeView1.Nodes[4].Nodes[8].Nodes.Add("K.Tr. Modifiable:");
            this.TreeView1.Nodes[4].Nodes[8].Nodes.Add("Appren transpond effectue:");
            this.TreeView1.Nodes[4].Nodes[8].Nodes.Add("Appren ou reaffect reussi:");
            this.TreeView1.Nodes[4].Nodes[8].Nodes.Add("Appren ou reaffect en cours:");
            this.TreeView1.Nodes[4].Nodes[8].Nodes.Add("Anti scanning code manuel:");
            this.TreeView1.Nodes[4].Nodes[8].Nodes.Add("Anti demarrage engage:");
            
            // Root index 5, with nine flat children. From this frame on, the subtrees are only
            // built for display; nothing in this method copies them into a grid.
            this.TreeView1.Nodes.Add("Trame 3152:");
            this.TreeView1.Nodes[5].Nodes.Add("Position bague cadencement:");
            this.TreeView1.Nodes[5].Nodes.Add("Vitesse vehicule:");
            this.TreeView1.Nodes[5].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[5].Nodes.Add("Courant vitre conducteur:");
            this.TreeView1.Nodes[5].Nodes.Add("Seul calcule courant vitre conducteur:");
            this.TreeView1.Nodes[5].Nodes.Add("Tension filtree batterie:");
            this.TreeView1.Nodes[5].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[5].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[5].Nodes.Add("Octet libre:");
            
            // Root index 6. Its five Etat groups repeat the eight-leaf shape, with "-:" fillers
            // ahead of the labelled outputs, but none of their leaves is mirrored into
            // DataGridView5.
            this.TreeView1.Nodes.Add("Trame 3153:");
            this.TreeView1.Nodes[6].Nodes.Add("Etat1:");
            this.TreeView1.Nodes[6].Nodes[0].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[0].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[0].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[0].Nodes.Add("Etat sortie moteur vitre hayon:");
            this.TreeView1.Nodes[6].Nodes[0].Nodes.Add("Etat sortie montée du moteur LVE:");
            this.TreeView1.Nodes[6].Nodes[0].Nodes.Add("Etat sortie descente du moteur LVE:");
            this.TreeView1.Nodes[6].Nodes[0].Nodes.Add("Etat sortie decondamnation des moteur CPE:");
            this.TreeView1.Nodes[6].Nodes[0].Nodes.Add("Etat sortie condamnation des moteur CPE:");
            
            this.TreeView1.Nodes[6].Nodes.Add("Etat2:");
            this.TreeView1.Nodes[6].Nodes[1].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[1].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[1].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[1].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[1].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[1].Nodes.Add("Etat sortie relais LARC:");
            this.TreeView1.Nodes[6].Nodes[1].Nodes.Add("Etat sortie relais PBCH Pass:");
            this.TreeView1.Nodes[6].Nodes[1].Nodes.Add("Etat sortie relais PBCH Cond:");
            
            this.TreeView1.Nodes[6].Nodes.Add("Etat3:");
            this.TreeView1.Nodes[6].Nodes[2].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[2].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[2].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[2].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[2].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[2].Nodes.Add("Etat sortie alimentation temporisee:");
            this.TreeView1.Nodes[6].Nodes[2].Nodes.Add("Etat sortie relais clignontant droite:");
            this.TreeView1.Nodes[6].Nodes[2].Nodes.Add("Etat sortie relais clignontant gauche:");
            
            this.TreeView1.Nodes[6].Nodes.Add("Etat4:");
            this.TreeView1.Nodes[6].Nodes[3].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[3].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[3].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[3].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[3].Nodes.Add("-:");
            // The three leaves sharing one label text remain separate nodes at child positions 5,
            // 6 and 7 of Etat4.
            this.TreeView1.Nodes[6].Nodes[3].Nodes.Add("Etat sortie relais:");
            this.TreeView1.Nodes[6].Nodes[3].Nodes.Add("Etat sortie relais:");
            this.TreeView1.Nodes[6].Nodes[3].Nodes.Add("Etat sortie relais:");
            
            // Etat5 is seven "-:" fillers and one labelled leaf at position 7.
            this.TreeView1.Nodes[6].Nodes.Add("Etat5:");
            this.TreeView1.Nodes[6].Nodes[4].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[4].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[4].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[4].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[4].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[4].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[4].Nodes.Add("-:");
            this.TreeView1.Nodes[6].Nodes[4].Nodes.Add("Mode protege forcé code absent:");

            // Root index 7 with sixteen flat children: seven labelled counters followed by nine
            // "Octet libre:" entries.
            this.TreeView1.Nodes.Add("Trame 3154:");
            this.TreeView1.Nodes[7].Nodes.Add("Nbr maxi appuis dans le vide:");
            this.TreeView1.Nodes[7].Nodes.Add("Compteur de reset:");
            this.TreeView1.Nodes[7].Nodes.Add("Compteur reconaissance transpord avec retard:");
            this.TreeView1.Nodes[7].Nodes.Add("Compteur echec reconnaissance clé:");
            this.TreeView1.Nodes[7].Nodes.Add("Compteur pas de response ou mauvais CKS:");
            this.TreeView1.Nodes[7].Nodes.Add("Compteur reponse ou read address incorrect:");
            this.TreeView1.Nodes[7].Nodes.Add("Compteur nombre de interrogations:");
            this.TreeView1.Nodes[7].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[7].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[7].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[7].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[7].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[7].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[7].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[7].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[7].Nodes.Add("Octet libre:");
            
            // Root index 8 with eight flat children: three labelled entries and five "Octet
            // libre:" entries.
            this.TreeView1.Nodes.Add("Trame 3155:");
            this.TreeView1.Nodes[8].Nodes.Add("Your:");
            this.TreeView1.Nodes[8].Nodes.Add("Mois:");
            this.TreeView1.Nodes[8].Nodes.Add("Année:");
            this.TreeView1.Nodes[8].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[8].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[8].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[8].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[8].Nodes.Add("Octet libre:");
            
            // Root index 9 mixes two grouping nodes, Etat1 and Etat2 at child indices 0 and 1 with
            // eight leaves each, with ten flat entries that follow at indices 2 to 11.
            this.TreeView1.Nodes.Add("Trame 3156:");
            this.TreeView1.Nodes[9].Nodes.Add("Etat1:");
            this.TreeView1.Nodes[9].Nodes[0].Nodes.Add("Apprentisage transp effectue:");
            this.TreeView1.Nodes[9].Nodes[0].Nodes.Add("Calibration autoratisation verouillage auto:");
            this.TreeView1.Nodes[9].Nodes[0].Nodes.Add("Calibration autoratisation verlog:");
            this.TreeView1.Nodes[9].Nodes[0].Nodes.Add("Calibration autoratisation RF:");
            this.TreeView1.Nodes[9].Nodes[0].Nodes.Add("Calibration terminée:");
            this.TreeView1.Nodes[9].Nodes[0].Nodes.Add("Calibration E64:");
            this.TreeView1.Nodes[9].Nodes[0].Nodes.Add("Calibration survitesse Arabie:");
            this.TreeView1.Nodes[9].Nodes[0].Nodes.Add("Calibration plafonnier temporisé:");
            
            this.TreeView1.Nodes[9].Nodes.Add("Etat2:");
            this.TreeView1.Nodes[9].Nodes[1].Nodes.Add("-:");
            this.TreeView1.Nodes[9].Nodes[1].Nodes.Add("Cle master apprise:");
            this.TreeView1.Nodes[9].Nodes[1].Nodes.Add("libre T6 O2 B5:");
            this.TreeView1.Nodes[9].Nodes[1].Nodes.Add("Calibration alim commutée bague:");
            this.TreeView1.Nodes[9].Nodes[1].Nodes.Add("Calibration programmation puis authent:");
            this.TreeView1.Nodes[9].Nodes[1].Nodes.Add("Autorisation appren clé vierge:");
            this.TreeView1.Nodes[9].Nodes[1].Nodes.Add("Interdiction verrouillage KTR:");
            this.TreeView1.Nodes[9].Nodes[1].Nodes.Add("Calibration EV diesel:");
            
            // These entries are added to Nodes[9] itself rather than to an Etat node, so they
            // appear beside Etat1 and Etat2 instead of beneath them.
            this.TreeView1.Nodes[9].Nodes.Add("Temporasation MERA:");
            this.TreeView1.Nodes[9].Nodes.Add("Temporasation desactivation:");
            this.TreeView1.Nodes[9].Nodes.Add("Durée dialogue bague clé mode client:");
            this.TreeView1.Nodes[9].Nodes.Add("Durée dialogue bague clé appren:");
            this.TreeView1.Nodes[9].Nodes.Add("Timeout appren réaffect:");
            this.TreeView1.Nodes[9].Nodes.Add("Nombre clés apprises:");
            this.TreeView1.Nodes[9].Nodes.Add("Type transpondeur:");
            this.TreeView1.Nodes[9].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[9].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[9].Nodes.Add("Octet libre:");
            
            // Root index 10 holds six Defaut groups at child indices 0 to 5, then eight flat
            // entries at indices 6 to 13.
            this.TreeView1.Nodes.Add("Trame 3157:");
            this.TreeView1.Nodes[10].Nodes.Add("Defaut1:");
            this.TreeView1.Nodes[10].Nodes[0].Nodes.Add("Défaut clé RF a resynchro reset:");
            this.TreeView1.Nodes[10].Nodes[0].Nodes.Add("Défaut piles usees emetteur RF:");
            this.TreeView1.Nodes[10].Nodes[0].Nodes.Add("Défaut du capteur pression huile:");
            this.TreeView1.Nodes[10].Nodes[0].Nodes.Add("Défaut bouton lave vitre avant:");
            this.TreeView1.Nodes[10].Nodes[0].Nodes.Add("Défaut bouton lave vitre arriere:");
            this.TreeView1.Nodes[10].Nodes[0].Nodes.Add("Défaut bouton decondamnation:");
            this.TreeView1.Nodes[10].Nodes[0].Nodes.Add("Défaut bouton condamnation:");
            this.TreeView1.Nodes[10].Nodes[0].Nodes.Add("Défaut bouton degivrage lunette:");

            this.TreeView1.Nodes[10].Nodes.Add("Defaut2:");
            this.TreeView1.Nodes[10].Nodes[1].Nodes.Add("Défaut mémorisé clé RF a resynchro reset:");
            this.TreeView1.Nodes[10].Nodes[1].Nodes.Add("Défaut mémorisé piles usees emetteur RF:");
            this.TreeView1.Nodes[10].Nodes[1].Nodes.Add("Défaut mémorisé du capteur pression huile:");
            this.TreeView1.Nodes[10].Nodes[1].Nodes.Add("Défaut mémorisé bouton lave vitre avant:");
            this.TreeView1.Nodes[10].Nodes[1].Nodes.Add("Défaut mémorisé bouton lave vitre arriere:");
            this.TreeView1.Nodes[10].Nodes[1].Nodes.Add("Défaut mémorisé bouton decondamnation:");
            this.TreeView1.Nodes[10].Nodes[1].Nodes.Add("Défaut mémorisé bouton condamnation:");
            this.TreeView1.Nodes[10].Nodes[1].Nodes.Add("Défaut mémorisé bouton degivrage lunette:");

            this.TreeView1.Nodes[10].Nodes.Add("Defaut3:");
            this.TreeView1.Nodes[10].Nodes[2].Nodes.Add("Défaut CO CC masse UCH vers bague:");
            this.TreeView1.Nodes[10].Nodes[2].Nodes.Add("Défaut CC Vbat UCH vers bague:");
            this.TreeView1.Nodes[10].Nodes[2].Nodes.Add("Défaut ecriture ligne VERLOG CO CC Masse:");
            this.TreeView1.Nodes[10].Nodes[2].Nodes.Add("Défaut ecriture ligne VERLOG CC Vbat:");
            this.TreeView1.Nodes[10].Nodes[2].Nodes.Add("Défaut liaison bague vers UCH tjs a 0:");
            this.TreeView1.Nodes[10].Nodes[2].Nodes.Add("Défaut liaison bague vers UCH tjs a 1:");
            this.TreeView1.Nodes[10].Nodes[2].Nodes.Add("Défaut acknowlegde electrovanne diesel:");
            this.TreeView1.Nodes[10].Nodes[2].Nodes.Add("Défaut octet de diag incorrect:");

            this.TreeView1.Nodes[10].Nodes.Add("Defaut4:");
            this.TreeView1.Nodes[10].Nodes[3].Nodes.Add("Défaut mémorisé CO CC masse UCH vers bague:");
            this.TreeView1.Nodes[10].Nodes[3].Nodes.Add("Défaut mémorisé CC Vbat UCH vers bague:");
            this.TreeView1.Nodes[10].Nodes[3].Nodes.Add("Défaut mémorisé ecriture ligne VERLOG CO CC Masse:");
            this.TreeView1.Nodes[10].Nodes[3].Nodes.Add("Défaut mémorisé ecriture ligne VERLOG CC Vbat:");
            this.TreeView1.Nodes[10].Nodes[3].Nodes.Add("Défaut mémorisé liaison bague vers UCH tjs a 0:");
            this.TreeView1.Nodes[10].Nodes[3].Nodes.Add("Défaut mémorisé liaison bague vers UCH tjs a 1:");
            this.TreeView1.Nodes[10].Nodes[3].Nodes.Add("Défaut mémorisé acknowlegde electrovanne diesel:");
            this.TreeView1.Nodes[10].Nodes[3].Nodes.Add("Défaut mémorisé octet de diag incorrect:");
            
            this.TreeView1.Nodes[10].Nodes.Add("Defaut5:");
            // Defaut5 starts with a "-:" filler, giving it eight leaves.
            this.TreeView1.Nodes[10].Nodes[4].Nodes.Add("-:");
            this.TreeView1.Nodes[10].Nodes[4].Nodes.Add("Défaut courant LVE:");
            this.TreeView1.Nodes[10].Nodes[4].Nodes.Add("Défaut CC masse alimentation bague:");
            this.TreeView1.Nodes[10].Nodes[4].Nodes.Add("Défaut CC vbat alimentation bague:");
            this.TreeView1.Nodes[10].Nodes[4].Nodes.Add("Défaut bouton descente LVE:");
            this.TreeView1.Nodes[10].Nodes[4].Nodes.Add("Défaut bouton montée LVE:");
            this.TreeView1.Nodes[10].Nodes[4].Nodes.Add("Défaut bouton phare brise chauffant:");
            this.TreeView1.Nodes[10].Nodes[4].Nodes.Add("Défaut feux de croisement ou route sans laternes:");
            
            // Defaut6 receives seven leaves, all labelled. No code in this method reads its leaves
            // by position, so the count has no effect on the grids.
            this.TreeView1.Nodes[10].Nodes.Add("Defaut6:");
            this.TreeView1.Nodes[10].Nodes[5].Nodes.Add("Défaut mémorisé courant LVE:");
            this.TreeView1.Nodes[10].Nodes[5].Nodes.Add("Défaut mémorisé CC masse alimentation bague:");
            this.TreeView1.Nodes[10].Nodes[5].Nodes.Add("Défaut mémorisé CC vbat alimentation bague:");
            this.TreeView1.Nodes[10].Nodes[5].Nodes.Add("Défaut mémorisé bouton descente LVE:");
            this.TreeView1.Nodes[10].Nodes[5].Nodes.Add("Défaut mémorisé bouton montée LVE:");
            this.TreeView1.Nodes[10].Nodes[5].Nodes.Add("Défaut mémorisé bouton phare brise chauffant:");
            this.TreeView1.Nodes[10].Nodes[5].Nodes.Add("Défaut mémorisé feux de croisement ou route sans laternes:");
            
            // Added to Nodes[10] directly, after the six Defaut groups, so this is child index 6
            // and the last "Octet libre:" is index 13.
            this.TreeView1.Nodes[10].Nodes.Add("Compteur de resets a chaud:");
            this.TreeView1.Nodes[10].Nodes.Add("Compteur reconnaissance avec retard clé TR:");
            this.TreeView1.Nodes[10].Nodes.Add("Compteur d'echecs reconnaissance clé TR:");
            this.TreeView1.Nodes[10].Nodes.Add("Nombre de resynchros sur clé 1:");
            this.TreeView1.Nodes[10].Nodes.Add("Nombre de resynchros sur clé 2:");
            this.TreeView1.Nodes[10].Nodes.Add("Nombre de resynchros sur clé 3:");
            this.TreeView1.Nodes[10].Nodes.Add("Nombre de resynchros sur clé 4:");
            this.TreeView1.Nodes[10].Nodes.Add("Octet libre:");
            
            // Root index 11 with sixteen flat children; no frame node is added between 3157 and
            // 3159, so 3159 directly follows 3157 at the next index.
            this.TreeView1.Nodes.Add("Trame 3159:");
            this.TreeView1.Nodes[11].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[11].Nodes.Add("Nombre de coups en prolog EVAV:");
            this.TreeView1.Nodes[11].Nodes.Add("Temps de prolongation EVAR:");
            this.TreeView1.Nodes[11].Nodes.Add("Pourcentage courant d'appel LVE:");
            this.TreeView1.Nodes[11].Nodes.Add("Temps maxi fonctionnement LVE:");
            this.TreeView1.Nodes[11].Nodes.Add("Temps pointe de courant LVE:");
            this.TreeView1.Nodes[11].Nodes.Add("Nombre d'acquisitations sub au seuil:");
            this.TreeView1.Nodes[11].Nodes.Add("Temps pour detection appui maintenu:");
            this.TreeView1.Nodes[11].Nodes.Add("Temps decalage des balais:");
            this.TreeView1.Nodes[11].Nodes.Add("Temps d'alimentation lave pro:");
            this.TreeView1.Nodes[11].Nodes.Add("Vitesse maxi pour EVAR:");
            this.TreeView1.Nodes[11].Nodes.Add("Nombre de cle RF a apprendre en usine:");
            this.TreeView1.Nodes[11].Nodes.Add("Nombre de cle transpondre a apprendre en usines:");
            this.TreeView1.Nodes[11].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[11].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[11].Nodes.Add("Octet libre:");
            
            // Root index 12 with nine flat children. The entries here are plain labels like all
            // the others, and no data is attached to any node by this method.
            this.TreeView1.Nodes.Add("Trame 315A:");
            this.TreeView1.Nodes[12].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[12].Nodes.Add("Octet libre:");
            this.TreeView1.Nodes[12].Nodes.Add("Secret code byte 0:");
            this.TreeView1.Nodes[12].Nodes.Add("Secret code byte 1:");
            this.TreeView1.Nodes[12].Nodes.Add("Secret code byte 2:");
            this.TreeView1.Nodes[12].Nodes.Add("Secret code byte 3:");
            this.TreeView1.Nodes[12].Nodes.Add("Secret code byte 4:");
            this.TreeView1.Nodes[12].Nodes.Add("Nombre de resynchros effectue sur clé A:");
            this.TreeView1.Nodes[12].Nodes.Add("Nombre de resynchros effectue sur clé B:");
            // Root index 13 and the last root, so the tree ends with fourteen roots. No children
            // are added to it here.
            this.TreeView1.Nodes.Add("Trame 3172:");

            // The do-while body always runs at least once, and i goes from 1 to 11, giving eleven
            // passes, one per child of frame 3150. For example, at i = 11 the lookup is
            // Nodes[3].Nodes[10], the last "Octet libre:" entry, and the row gets 11 as its first
            // value.
            int i = 1;
            do
            {
                // i serves twice: as-is it is the 1-based row number shown in the first cell, and
                // minus one it is the 0-based child index. The values fill the row's cells in
                // column order: number, label text, then "-" in both remaining cells.
                this.DataGridView3.Rows.Add(i, this.TreeView1.Nodes[3].Nodes[(i - 1)].Text, "-", "-");
                // Incrementing after the Add means the while test sees the next index. Once i
                // reaches 12 the test fails, so Nodes[10] is the highest child read.
                i = (i + 1);
            }
            while (i <= 11);
            
            // Nine loops follow, one per Etat group under frame 3151. Each runs its counter from 0
            // to 7, which is eight passes, so DataGridView5 gains 72 rows in order ETAT1 to ETAT9,
            // with leaves in tree order within each group. For example, at j = 2 the row is
            // ("ETAT1", "Etat bouton monteé LVE:", "-", "binary").
            int j = 0;
            do
            {
                // Each row holds the group name as text, the leaf's label, "-" in the third cell
                // and "binary" in the fourth. The group name is a literal, so it must be kept in
                // step with the Nodes[4].Nodes[n] index by hand.
                this.DataGridView5.Rows.Add("ETAT1", this.TreeView1.Nodes[4].Nodes[0].Nodes[j].Text, "-", "binary");
                j = (j + 1);
            }
            while (j <= 7);
            
            // Same pattern for Etat2 at Nodes[4].Nodes[1]. Its eight rows follow the ETAT1 rows,
            // making them rows 9 to 16 of those this method adds.
            int k = 0;
            do
            {
                this.DataGridView5.Rows.Add("ETAT2", this.TreeView1.Nodes[4].Nodes[1].Nodes[k].Text, "-", "binary");
                k = (k + 1);
            }
            while (k <= 7);
            
            // Etat3 at Nodes[4].Nodes[2] gives rows 17 to 24 of the added rows.
            int l = 0;
            do
            {
                this.DataGridView5.Rows.Add("ETAT3", this.TreeView1.Nodes[4].Nodes[2].Nodes[l].Text, "-", "binary");
                l = (l + 1);
            }
            while (l <= 7);
            
            // Etat4 at Nodes[4].Nodes[3] gives rows 25 to 32.
            int m = 0;
            do
            {
                this.DataGridView5.Rows.Add("ETAT4", this.TreeView1.Nodes[4].Nodes[3].Nodes[m].Text, "-", "binary");
                m = (m + 1);
            }
            while (m <= 7);
            
            // Etat5 at Nodes[4].Nodes[4] gives rows 33 to 40.
            int n = 0;
            do
            {
                this.DataGridView5.Rows.Add("ETAT5", this.TreeView1.Nodes[4].Nodes[4].Nodes[n].Text, "-", "binary");
                n = (n + 1);
            }
            while (n <= 7);
            
            // Etat6 at Nodes[4].Nodes[5] gives rows 41 to 48; its first six rows carry the "-:"
            // filler text.
            int o = 0;
            do
            {
                this.DataGridView5.Rows.Add("ETAT6", this.TreeView1.Nodes[4].Nodes[5].Nodes[o].Text, "-", "binary");
                o = (o + 1);
            }
            while (o <= 7);
            
            // Etat7 at Nodes[4].Nodes[6] gives rows 49 to 56.
            int p = 0;
            do
            {
                this.DataGridView5.Rows.Add("ETAT7", this.TreeView1.Nodes[4].Nodes[6].Nodes[p].Text, "-", "binary");
                p = (p + 1);
            }
            while (p <= 7);
            
            // Etat8 at Nodes[4].Nodes[7] gives rows 57 to 64.
            int q = 0;
            do
            {
                this.DataGridView5.Rows.Add("ETAT8", this.TreeView1.Nodes[4].Nodes[7].Nodes[q].Text, "-", "binary");
                q = (q + 1);
            }
            while (q <= 7);
            
            // Etat9 at Nodes[4].Nodes[8] gives the last eight rows, 65 to 72. It is the highest
            // group index read, so Nodes[4] must keep at least nine children.
            int r = 0;
            do
            {
                this.DataGridView5.Rows.Add("ETAT9", this.TreeView1.Nodes[4].Nodes[8].Nodes[r].Text, "-", "binary");
                r = (r + 1);
            }
            while (r <= 7);
        }
    }
}
