/*
 * Decodes frame text on each Timer4 tick and shows the results in TreeView1. The text of Form2's
 * ComboBox1 picks one branch, and for some selections this form's ComboBox1 picks a variant. Each
 * branch writes a line-settings string into TextBox4, fetches frame text through the read_trame_*
 * methods, and writes raw frames and decoded values into fixed TreeView1 node indices. A frame is
 * read as two hex digits per byte with one other character after each, so fields are cut with
 * 1-based Strings.Mid at positions three apart and turned into numbers by prefixing "&h" before
 * Conversions.ToDecimal. Some branches also turn bytes into text with HexToBin and copy single
 * characters into Form2's L1G to L20D fields, so Form2 is state shared with this handler. The
 * selection values differ, so at most one branch runs per tick, and every local is reset at the
 * start of each tick.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace XR25_PC1_135
{
public partial class Form4 : Form
    {
        /// <summary>
        /// Handles each Timer4 tick. It reads the selection from Form2, fetches the frames for that
        /// selection, and writes labels and values into TreeView1. Some branches also fill Form2's
        /// L fields. Every TreeView1.Nodes[i] index it uses must already exist, down to index 19
        /// for selection "63" and child index 29 under node 2 for one of the "27" variants, or the
        /// indexer throws.
        /// </summary>
        private void Timer4_Tick(object sender, EventArgs e)
        {
            {
				// These eight locals hold HexToBin results. Each single-character flag copied into
				// Form2 is cut from one of them with Strings.Mid(bin, position, 1).
				string bin_01_1;
				string bin_01_2;
				string bin_01_3;
				string bin_01_4;
				string bin_01_5;
				string bin_01_6;
				string bin_17_1;
				string bin_17_2;
				// The renault_* locals collect identification bytes that are joined into one
				// "Renault No" text in the branches for "23" and for one of the "47" variants.
				string renault_no;
				string renault_year;
				string renault_month;
				string renault_day;
				string renault_program;
				string renault_version;
				
				// Every frame local starts as "". A branch that does not read a frame therefore
				// sees length 0 in that frame's guard, and the guarded block is skipped.
				string frame_id_1;
				frame_id_1 = "";
				string frame_id_2;
				frame_id_2 = "";
				string frame_id;
				frame_id = "";
				string frame_1;
				frame_1 = "";
				string frame_2;
				frame_2 = "";
				string frame_3;
				frame_3 = "";
				string frame_4;
				frame_4 = "";
				
				// These start as "" because C# requires locals to be assigned before use. Only two
				// branches fill them.
				renault_no = "";
				renault_year = "";
				renault_month = "";
				renault_day = "";
				renault_program = "";
				renault_version = "";
				
				// The "00000000" default matters in the "23" branch. Its flag table runs even when
				// frame 3151 fails its guard, and Mid on this default gives "0" for every
				// position.
				bin_01_1 = "00000000";
				bin_01_2 = "00000000";
				bin_01_3 = "00000000";
				bin_01_4 = "00000000";
				bin_01_5 = "00000000";
				bin_01_6 = "00000000";
				bin_17_1 = "00000000";
				bin_17_2 = "00000000";
				
				// These three writes run on every tick before any selection is tested, including
				// ticks where no branch matches.
				TextBox6.BackColor = Color.Red;
				Timer5.Enabled = true;
				Timer1.Enabled = true;
				// Selection "6" only sets the settings string, written as rate,parity,data
				// bits,stop bits. No frame is read and the tree is left as it was.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "6") {
					TextBox4.Text = "9600,N,8,1";
				}
				// Selection "7" reads the identification frame and two data frames, then decodes
				// all three only if all three pass the combined length test below.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "7") {
					TextBox4.Text = "9600,N,8,1";
					// The three reader calls run one after another on each tick of this branch.
					// Their results are used only within this tick.
					frame_id = read_trame_id_293251();
					frame_1 = read_trame_293250();
					frame_2 = read_trame_293152();
					// The identification frame and both data frames are length-tested here. The
					// numeric fields go up to position 76 in frame_1 and 61 in frame_2,
					// and a Mid past the end gives "", so "&h" alone would reach ToDecimal.
					if (Strings.Len(frame_id) > 20 & Strings.Len(frame_1) > 75 & Strings.Len(frame_2) > 60) {

						// The node 3 children show five identification bytes as raw hex text,
						// taken from positions 24, 27, 30, 33 and 36, three characters apart.
						TreeView1.Nodes[3].Text = "Trame 3251: (identification) " + frame_id;
						TreeView1.Nodes[3].Nodes[0].Text = "CODE:   " + Strings.Mid(frame_id, 24, 2);
						TreeView1.Nodes[3].Nodes[1].Text = "REPONSE TRAME 51H:   " + Strings.Mid(frame_id, 27, 2);
						TreeView1.Nodes[3].Nodes[2].Text = "DIRECTION/VERSION:   " + Strings.Mid(frame_id, 30, 2);
						TreeView1.Nodes[3].Nodes[3].Text = "SOFT:   " + Strings.Mid(frame_id, 33, 2);
						TreeView1.Nodes[3].Nodes[4].Text = "HARD:   " + Strings.Mid(frame_id, 36, 2);

						// The data frames carry their code and reply bytes at positions 18 and 21.
						// The measured values start at position 24 and follow every three
						// characters.
						TreeView1.Nodes[4].Text = "Trame 3151:  " + frame_1;
						TreeView1.Nodes[4].Nodes[0].Text = "CODE:   " + Strings.Mid(frame_1, 18, 2);
						TreeView1.Nodes[4].Nodes[1].Text = "REPONSE TRAME 50H:   " + Strings.Mid(frame_1, 21, 2);
						// The byte is read as hex, converted to double and scaled. For example
						// "32" gives 50, and 50*0.1+10 = 15, which "#00" shows as "15".
						TreeView1.Nodes[4].Nodes[2].Text = "CONSIGNE TEMPERATURE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 24, 2))) * 0.1 + 10, "#00");
						// Example: "50" is 80, and 80*0.1254-6 = 4.032, which "#00" pads to "04".
						TreeView1.Nodes[4].Nodes[3].Text = "TEMPERATURE EVAPORATEUR FILTREE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 27, 2))) * 0.1254 - 6, "#00");
						// This offset can go below zero. "00" gives -50, shown as "-50", and "80"
						// gives 128*0.3912-50 = 0.0736, shown as "00".
						TreeView1.Nodes[4].Nodes[4].Text = "TEMPERATURE EXTERIEUR: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 30, 2))) * 0.3912 - 50, "#00");
						TreeView1.Nodes[4].Nodes[5].Text = "TEMPERATURE EXTERIEUR CORRIGE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 33, 2))) * 0.3912 - 50, "#00");
						// Example: "64" is 100, and 100*0.113+10 = 21.3, which "#00" rounds to
						// "21".
						TreeView1.Nodes[4].Nodes[6].Text = "TEMPERATURE INTERIEUR: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 36, 2))) * 0.113 + 10, "#00");
						// Two bytes are joined high byte first into one hex number. For example
						// "4E" and "20" give &h4E20 = 20000, and 20000*0.001 = 20, which "#00.00"
						// shows as "20.00".
						TreeView1.Nodes[4].Nodes[7].Text = "TEMPERATURE INTERIEUR CORRIGE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 39, 2) + Strings.Mid(frame_1, 42, 2))) * 0.001, "#00.00");
						// The same two-byte join applies here. "27" and "10" give &h2710 = 10000,
						// and 10000*0.0001 = 1, shown as "01.00".
						TreeView1.Nodes[4].Nodes[8].Text = "TEMPERATURE ECART DE REGULATION: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 45, 2) + Strings.Mid(frame_1, 48, 2))) * 0.0001, "#00.00");
						// Example: "90" is 144, and 144*0.00694 = 0.99936, which "#000" shows as
						// "001".
						TreeView1.Nodes[4].Nodes[9].Text = "POS DES VOLETS: (%)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 51, 2))) * 0.00694, "#000");
						// The top byte "FF" gives 255*0.0039215 = 0.99998, which "#00" shows as
						// "01".
						TreeView1.Nodes[4].Nodes[10].Text = "CONSIGNE GMV: ()   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 54, 2))) * 0.0039215, "#00");
						// The two bytes at 57 and 60 form one value. For example "07" and "D0"
						// give 2000, and 2000*0.005 = 10, shown as "10".
						TreeView1.Nodes[4].Nodes[11].Text = "CONSIGNE CALCULE: ()   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 57, 2) + Strings.Mid(frame_1, 60, 2))) * 0.005, "#00");
						// Example: "90" gives 144*0.006944 = 0.999936, shown as "01".
						TreeView1.Nodes[4].Nodes[12].Text = "POS VOLET DE MIXAGE: ()   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 63, 2))) * 0.006944, "#00");
						// The node text shows the byte at 66 both as hex and as the HexToBin text.
						// Its eight children below pass the same byte to binval with indices 1 to
						// 8.
						TreeView1.Nodes[4].Nodes[13].Text = "MODE: (&H)   " + Strings.Mid(frame_1, 66, 2) + " HEX -> " + HexToBin(Strings.Mid(frame_1, 66, 2));
						TreeView1.Nodes[4].Nodes[13].Nodes[0].Text = "MODE AC: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 1);
						TreeView1.Nodes[4].Nodes[13].Nodes[1].Text = "MODE STOP: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 2);
						TreeView1.Nodes[4].Nodes[13].Nodes[2].Text = "SELECTION AUTO: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 3);
						TreeView1.Nodes[4].Nodes[13].Nodes[3].Text = "PIEDS DEGI: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 4);
						TreeView1.Nodes[4].Nodes[13].Nodes[4].Text = "PIEDS: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 5);
						TreeView1.Nodes[4].Nodes[13].Nodes[5].Text = "VENTILATION: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 6);
						TreeView1.Nodes[4].Nodes[13].Nodes[6].Text = "BILEVEL: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 7);
						TreeView1.Nodes[4].Nodes[13].Nodes[7].Text = "DEGIVRAGE: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 8);

						// The second mode byte at 69 gets the same layout as the byte at 66: hex,
						// HexToBin text, and eight binval children.
						TreeView1.Nodes[4].Nodes[14].Text = "MODE: (&H)   " + Strings.Mid(frame_1, 69, 2) + " HEX -> " + HexToBin(Strings.Mid(frame_1, 69, 2));
						TreeView1.Nodes[4].Nodes[14].Nodes[0].Text = "---: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 1);
						TreeView1.Nodes[4].Nodes[14].Nodes[1].Text = "---: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 2);
						TreeView1.Nodes[4].Nodes[14].Nodes[2].Text = "BLOCAGE A FROID: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 3);
						TreeView1.Nodes[4].Nodes[14].Nodes[3].Text = "MOTOR DIESEL/ESSENC: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 4);
						TreeView1.Nodes[4].Nodes[14].Nodes[4].Text = "RECYCLAGE: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 5);
						TreeView1.Nodes[4].Nodes[14].Nodes[5].Text = "ETAT INJECTION: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 6);
						TreeView1.Nodes[4].Nodes[14].Nodes[6].Text = "AC CYCLE: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 7);
						TreeView1.Nodes[4].Nodes[14].Nodes[7].Text = "COMPRESSEUR: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 8);

						// Example: "50" is 80, and 80*30.075 = 2406, which "#0000" shows as
						// "2406".
						TreeView1.Nodes[4].Nodes[15].Text = "VITESSE: (RPM)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 72, 2))) * 30.075, "#0000");
						// Example: "50" gives 80*0.549-20 = 23.92, shown as "24".
						TreeView1.Nodes[4].Nodes[16].Text = "TEMPERATURE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 75, 2))) * 0.549 - 20, "#00");

						// Frame_2 uses the same code and reply positions, 18 and 21, as frame_1.
						// Its six flag bytes FLGP1 to FLGP6 are shown raw from positions 24 to 39.
						TreeView1.Nodes[5].Text = "Trame 3152:  " + frame_2;
						TreeView1.Nodes[5].Nodes[0].Text = "CODE:   " + Strings.Mid(frame_2, 18, 2);
						TreeView1.Nodes[5].Nodes[1].Text = "REPONSE TRAME 50H:   " + Strings.Mid(frame_2, 21, 2);
						TreeView1.Nodes[5].Nodes[2].Text = "FLGP1:   " + Strings.Mid(frame_2, 24, 2);
						TreeView1.Nodes[5].Nodes[3].Text = "FLGP2:   " + Strings.Mid(frame_2, 27, 2);
						TreeView1.Nodes[5].Nodes[4].Text = "FLGP3:   " + Strings.Mid(frame_2, 30, 2);
						TreeView1.Nodes[5].Nodes[5].Text = "FLGP4:   " + Strings.Mid(frame_2, 33, 2);
						TreeView1.Nodes[5].Nodes[6].Text = "FLGP5:   " + Strings.Mid(frame_2, 36, 2);
						TreeView1.Nodes[5].Nodes[7].Text = "FLGP6:   " + Strings.Mid(frame_2, 39, 2);
						// Multiplying the Decimal by 1 leaves the byte value unchanged, so "1E"
						// shows as "030" under "#000".
						TreeView1.Nodes[5].Nodes[8].Text = "TEMPERATURE EXTERIEUR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 42, 2)) * 1, "#000");
						TreeView1.Nodes[5].Nodes[9].Text = "TEMPERATURE EVAPORATEUR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 45, 2)) * 1, "#000");
						// Only this value and the mix position are scaled. Example: "80" gives
						// 128*0.549-20 = 50.272, shown as "050".
						TreeView1.Nodes[5].Nodes[10].Text = "TEMPERATURE EAU:   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 48, 2))) * 0.549 - 20, "#000");
						TreeView1.Nodes[5].Nodes[11].Text = "TEMPERATURE INTERIEUR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 51, 2)) * 1, "#000");
						TreeView1.Nodes[5].Nodes[12].Text = "VITESSE GMV:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 54, 2)) * 1, "#000");
						// Example: "90" gives 144*0.006944 = 0.999936, which "#000" shows as
						// "001".
						TreeView1.Nodes[5].Nodes[13].Text = "POS VOLET DE MIXAGE:   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 57, 2))) * 0.006944, "#000");
						TreeView1.Nodes[5].Nodes[14].Text = "COMPENSATEUR DE SURFACE:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 60, 2)) * 1, "#000");

						// The six flag bytes of frame_2 are turned into text with HexToBin for the
						// single-character copies into Form2 below.
						bin_01_1 = HexToBin(Strings.Mid(frame_2, 24, 2));
						bin_01_2 = HexToBin(Strings.Mid(frame_2, 27, 2));
						bin_01_3 = HexToBin(Strings.Mid(frame_2, 30, 2));
						bin_01_4 = HexToBin(Strings.Mid(frame_2, 33, 2));
						bin_01_5 = HexToBin(Strings.Mid(frame_2, 36, 2));
						bin_01_6 = HexToBin(Strings.Mid(frame_2, 39, 2));

						// The two mode bytes of frame_1 are turned into text too. Most L fields in
						// this branch come from bin_17_1 and bin_17_2.
						bin_17_1 = HexToBin(Strings.Mid(frame_1, 66, 2));
						bin_17_2 = HexToBin(Strings.Mid(frame_1, 69, 2));

						// The Form2 table is filled in full on each decode. L1D is always "1" and
						// many fields are constant "0". The rest copy one character of a HexToBin
						// text; for example, a bin_17_1 of "00100000" gives "1" for position 3.
						My.MyProject.Forms.Form2.L1G = "0";
						My.MyProject.Forms.Form2.L1D = "1";
						My.MyProject.Forms.Form2.L2G = "0";
						My.MyProject.Forms.Form2.L2D = "0";
						My.MyProject.Forms.Form2.L3G = "0";
						My.MyProject.Forms.Form2.L3D = "0";
						My.MyProject.Forms.Form2.L4G = "0";
						My.MyProject.Forms.Form2.L4D = "0";
						// L5G and L6G both take the first character of bin_01_2, the flag byte at
						// position 27 of frame_2.
						My.MyProject.Forms.Form2.L5G = Strings.Mid(bin_01_2, 1, 1);
						My.MyProject.Forms.Form2.L5D = Strings.Mid(bin_17_1, 3, 1);
						My.MyProject.Forms.Form2.L6G = Strings.Mid(bin_01_2, 1, 1);
						My.MyProject.Forms.Form2.L6D = "0";
						// L7G and L7D come from the second mode byte, at characters 8 and 5. L8 to
						// L12 use characters of the first mode byte.
						My.MyProject.Forms.Form2.L7G = Strings.Mid(bin_17_2, 8, 1);
						My.MyProject.Forms.Form2.L7D = Strings.Mid(bin_17_2, 5, 1);
						My.MyProject.Forms.Form2.L8G = Strings.Mid(bin_17_1, 8, 1);
						My.MyProject.Forms.Form2.L8D = Strings.Mid(bin_17_1, 2, 1);
						My.MyProject.Forms.Form2.L9G = "0";
						My.MyProject.Forms.Form2.L9D = Strings.Mid(bin_17_1, 5, 1);
						// In this branch the pairs L10, L11 and L12 all repeat characters 7 and 8
						// of bin_17_1. The "17" branch instead derives L11 and L12 from tests on
						// bin_01_1 and bin_01_5.
						My.MyProject.Forms.Form2.L10G = Strings.Mid(bin_17_1, 7, 1);
						My.MyProject.Forms.Form2.L10D = Strings.Mid(bin_17_1, 8, 1);
						My.MyProject.Forms.Form2.L11G = Strings.Mid(bin_17_1, 7, 1);
						My.MyProject.Forms.Form2.L11D = Strings.Mid(bin_17_1, 8, 1);
						My.MyProject.Forms.Form2.L12G = Strings.Mid(bin_17_1, 7, 1);
						My.MyProject.Forms.Form2.L12D = Strings.Mid(bin_17_1, 8, 1);
						My.MyProject.Forms.Form2.L13G = "0";
						My.MyProject.Forms.Form2.L13D = Strings.Mid(bin_01_2, 4, 1);
						My.MyProject.Forms.Form2.L14G = "0";
						My.MyProject.Forms.Form2.L14D = "0";
						My.MyProject.Forms.Form2.L15G = "0";
						My.MyProject.Forms.Form2.L15D = "0";
						My.MyProject.Forms.Form2.L16G = "0";
						My.MyProject.Forms.Form2.L16D = "0";
						My.MyProject.Forms.Form2.L17G = "0";
						My.MyProject.Forms.Form2.L17D = "0";
						My.MyProject.Forms.Form2.L18G = "0";
						My.MyProject.Forms.Form2.L18D = "0";
						My.MyProject.Forms.Form2.L19G = "0";
						My.MyProject.Forms.Form2.L19D = "0";
						My.MyProject.Forms.Form2.L20G = "0";
						My.MyProject.Forms.Form2.L20D = "0";

					}

				}

				// Selections "11", "12" and "16" only set the settings string. No frame is read.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "11") {
					TextBox4.Text = "9600,N,8,1";
				}

				if (My.MyProject.Forms.Form2.ComboBox1.Text == "12") {
					TextBox4.Text = "9600,N,8,1";
					}

				if (My.MyProject.Forms.Form2.ComboBox1.Text == "16") {
					TextBox4.Text = "9600,N,8,1";
					}

				// Selection "17" picks its frame readers by the variant text in this form's
				// ComboBox1. Each of the three frames then has its own guard, so each part of the
				// tree updates on its own.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "17") {
					TextBox4.Text = "9600,N,8,1";

					// If the variant text matches none of the three listed values, all three
					// frames stay "". Every guard then fails, and the tick only sets TextBox4.
					if (ComboBox1.Text == "CLIM X56") {
						frame_id = read_trame_id_293251();
						frame_1 = read_trame_293250();
						frame_2 = read_trame_293152();
						}

					// The two other variants read identification through read_trame_id_293150 but
					// use the same two data-frame readers as the first variant.
					if (ComboBox1.Text == "CLIM X54 PH2" | ComboBox1.Text == "CLIM X54") {
						frame_id = read_trame_id_293150();
						frame_1 = read_trame_293250();
						frame_2 = read_trame_293152();
						}

					// This guard only checks for more than 20 characters, while the children read
					// up to position 37. They are text only, and Strings.Mid returns shorter or
					// empty text past the end, so a short frame shows blank values rather than a
					// conversion.
					if (Strings.Len(frame_id) > 20) {
						TreeView1.Nodes[3].Text = "Trame 3251: (identification) " + frame_id;

						// For the two variants that read through read_trame_id_293150, the node 3
						// title set just above is replaced. The child layout below is the same for
						// all three variants.
						if (ComboBox1.Text == "CLIM X54 PH2" | ComboBox1.Text == "CLIM X54") {
							TreeView1.Nodes[3].Text = "Trame 3150: (identification) " + frame_id;
							}

						// The children are cut from the same positions as in the branch for
						// selection 7.
						TreeView1.Nodes[3].Nodes[0].Text = "CODE:   " + Strings.Mid(frame_id, 24, 2);
						TreeView1.Nodes[3].Nodes[1].Text = "REPONSE TRAME 51H:   " + Strings.Mid(frame_id, 27, 2);
						TreeView1.Nodes[3].Nodes[2].Text = "DIRECTION/VERSION:   " + Strings.Mid(frame_id, 30, 2);
						TreeView1.Nodes[3].Nodes[3].Text = "SOFT:   " + Strings.Mid(frame_id, 33, 2);
						TreeView1.Nodes[3].Nodes[4].Text = "HARD:   " + Strings.Mid(frame_id, 36, 2);
						}

					// The length test makes sure the frame reaches position 76, where the last
					// field below ends; a shorter frame would make the "&h" conversion fail on an
					// empty byte.
					if (Strings.Len(frame_1) > 75) {
						// The decoding below is the same as in the branch for selection 7, with
						// the same positions, scales and formats.
						TreeView1.Nodes[4].Text = "Trame 3151:  " + frame_1;
						TreeView1.Nodes[4].Nodes[0].Text = "CODE:   " + Strings.Mid(frame_1, 18, 2);
						TreeView1.Nodes[4].Nodes[1].Text = "REPONSE TRAME 50H:   " + Strings.Mid(frame_1, 21, 2);
						// Example: "32" gives 50*0.1+10 = 15, shown as "15".
						TreeView1.Nodes[4].Nodes[2].Text = "CONSIGNE TEMPERATURE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 24, 2))) * 0.1 + 10, "#00");
						TreeView1.Nodes[4].Nodes[3].Text = "TEMPERATURE EVAPORATEUR FILTREE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 27, 2))) * 0.1254 - 6, "#00");
						TreeView1.Nodes[4].Nodes[4].Text = "TEMPERATURE EXTERIEUR: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 30, 2))) * 0.3912 - 50, "#00");
						TreeView1.Nodes[4].Nodes[5].Text = "TEMPERATURE EXTERIEUR CORRIGE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 33, 2))) * 0.3912 - 50, "#00");
						TreeView1.Nodes[4].Nodes[6].Text = "TEMPERATURE INTERIEUR: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 36, 2))) * 0.113 + 10, "#00");
						// The high byte at 39 is joined with the low byte at 42 before scaling by
						// 0.001.
						TreeView1.Nodes[4].Nodes[7].Text = "TEMPERATURE INTERIEUR CORRIGE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 39, 2) + Strings.Mid(frame_1, 42, 2))) * 0.001, "#00.00");
						TreeView1.Nodes[4].Nodes[8].Text = "TEMPERATURE ECART DE REGULATION: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 45, 2) + Strings.Mid(frame_1, 48, 2))) * 0.0001, "#00.00");
						TreeView1.Nodes[4].Nodes[9].Text = "POS DES VOLETS: (%)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 51, 2))) * 0.00694, "#000");
						TreeView1.Nodes[4].Nodes[10].Text = "CONSIGNE GMV: ()   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 54, 2))) * 0.0039215, "#00");
						TreeView1.Nodes[4].Nodes[11].Text = "CONSIGNE CALCULE: ()   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 57, 2) + Strings.Mid(frame_1, 60, 2))) * 0.005, "#00");
						TreeView1.Nodes[4].Nodes[12].Text = "POS VOLET DE MIXAGE: ()   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 63, 2))) * 0.006944, "#00");
						// The mode byte at 66 also feeds bin_17_1 inside the frame_2 block below.
						TreeView1.Nodes[4].Nodes[13].Text = "MODE: (&H)   " + Strings.Mid(frame_1, 66, 2) + " HEX -> " + HexToBin(Strings.Mid(frame_1, 66, 2));
						TreeView1.Nodes[4].Nodes[13].Nodes[0].Text = "MODE AC: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 1);
						TreeView1.Nodes[4].Nodes[13].Nodes[1].Text = "MODE STOP: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 2);
						TreeView1.Nodes[4].Nodes[13].Nodes[2].Text = "SELECTION AUTO: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 3);
						TreeView1.Nodes[4].Nodes[13].Nodes[3].Text = "PIEDS DEGI: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 4);
						TreeView1.Nodes[4].Nodes[13].Nodes[4].Text = "PIEDS: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 5);
						TreeView1.Nodes[4].Nodes[13].Nodes[5].Text = "VENTILATION: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 6);
						TreeView1.Nodes[4].Nodes[13].Nodes[6].Text = "BILEVEL: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 7);
						TreeView1.Nodes[4].Nodes[13].Nodes[7].Text = "DEGIVRAGE: (&B)   " + binval(Strings.Mid(frame_1, 66, 2), 8);

						TreeView1.Nodes[4].Nodes[14].Text = "MODE: (&H)   " + Strings.Mid(frame_1, 69, 2) + " HEX -> " + HexToBin(Strings.Mid(frame_1, 69, 2));
						TreeView1.Nodes[4].Nodes[14].Nodes[0].Text = "---: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 1);
						TreeView1.Nodes[4].Nodes[14].Nodes[1].Text = "---: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 2);
						TreeView1.Nodes[4].Nodes[14].Nodes[2].Text = "BLOCAGE A FROID: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 3);
						TreeView1.Nodes[4].Nodes[14].Nodes[3].Text = "MOTOR DIESEL/ESSENC: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 4);
						TreeView1.Nodes[4].Nodes[14].Nodes[4].Text = "RECYCLAGE: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 5);
						TreeView1.Nodes[4].Nodes[14].Nodes[5].Text = "ETAT INJECTION: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 6);
						TreeView1.Nodes[4].Nodes[14].Nodes[6].Text = "AC CYCLE: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 7);
						TreeView1.Nodes[4].Nodes[14].Nodes[7].Text = "COMPRESSEUR: (&B)   " + binval(Strings.Mid(frame_1, 69, 2), 8);

						// Example: "50" gives 80*30.075 = 2406.
						TreeView1.Nodes[4].Nodes[15].Text = "VITESSE: (RPM)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 72, 2))) * 30.075, "#0000");
						TreeView1.Nodes[4].Nodes[16].Text = "TEMPERATURE: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_1, 75, 2))) * 0.549 - 20, "#00");
						}

					// The lamp table sits inside this guard, so the lamps change only when frame
					// 3152 is long enough. bin_17_1 and bin_17_2 are cut from frame_1 here
					// even if that frame failed its own guard. An empty frame_1 gives "" to
					// HexToBin.
					if (Strings.Len(frame_2) > 60) {
						// Frame_2 uses the same layout as in the branch for selection 7: code and
						// reply at 18 and 21, flag bytes from 24 to 39, and values from 42 to 60.
						TreeView1.Nodes[5].Text = "Trame 3152:  " + frame_2;
						TreeView1.Nodes[5].Nodes[0].Text = "CODE:   " + Strings.Mid(frame_2, 18, 2);
						TreeView1.Nodes[5].Nodes[1].Text = "REPONSE TRAME 50H:   " + Strings.Mid(frame_2, 21, 2);
						TreeView1.Nodes[5].Nodes[2].Text = "FLGP1:   " + Strings.Mid(frame_2, 24, 2);
						TreeView1.Nodes[5].Nodes[3].Text = "FLGP2:   " + Strings.Mid(frame_2, 27, 2);
						TreeView1.Nodes[5].Nodes[4].Text = "FLGP3:   " + Strings.Mid(frame_2, 30, 2);
						TreeView1.Nodes[5].Nodes[5].Text = "FLGP4:   " + Strings.Mid(frame_2, 33, 2);
						TreeView1.Nodes[5].Nodes[6].Text = "FLGP5:   " + Strings.Mid(frame_2, 36, 2);
						TreeView1.Nodes[5].Nodes[7].Text = "FLGP6:   " + Strings.Mid(frame_2, 39, 2);
						TreeView1.Nodes[5].Nodes[8].Text = "TEMPERATURE EXTERIEUR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 42, 2)) * 1, "#000");
						TreeView1.Nodes[5].Nodes[9].Text = "TEMPERATURE EVAPORATEUR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 45, 2)) * 1, "#000");
						TreeView1.Nodes[5].Nodes[10].Text = "TEMPERATURE EAU:   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 48, 2))) * 0.549 - 20, "#000");
						TreeView1.Nodes[5].Nodes[11].Text = "TEMPERATURE INTERIEUR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 51, 2)) * 1, "#000");
						TreeView1.Nodes[5].Nodes[12].Text = "VITESSE GMV:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 54, 2)) * 1, "#000");
						TreeView1.Nodes[5].Nodes[13].Text = "POS VOLET DE MIXAGE:   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 57, 2))) * 0.006944, "#000");
						TreeView1.Nodes[5].Nodes[14].Text = "COMPENSATEUR DE SURFACE:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 60, 2)) * 1, "#000");

						// All six flag bytes are converted. Only bin_01_1, bin_01_2, bin_01_3 and
						// bin_01_5 are read by the table below.
						bin_01_1 = HexToBin(Strings.Mid(frame_2, 24, 2));
						bin_01_2 = HexToBin(Strings.Mid(frame_2, 27, 2));
						bin_01_3 = HexToBin(Strings.Mid(frame_2, 30, 2));
						bin_01_4 = HexToBin(Strings.Mid(frame_2, 33, 2));
						bin_01_5 = HexToBin(Strings.Mid(frame_2, 36, 2));
						bin_01_6 = HexToBin(Strings.Mid(frame_2, 39, 2));

						bin_17_1 = HexToBin(Strings.Mid(frame_1, 66, 2));
						bin_17_2 = HexToBin(Strings.Mid(frame_1, 69, 2));

						// This table differs from the one for selection 7 in L6D, L11, L12 and L16
						// to L20, which here come from flag bytes rather than constants.
						My.MyProject.Forms.Form2.L1G = "0";
						My.MyProject.Forms.Form2.L1D = "1";
						My.MyProject.Forms.Form2.L2G = "0";
						My.MyProject.Forms.Form2.L2D = "0";
						My.MyProject.Forms.Form2.L3G = "0";
						My.MyProject.Forms.Form2.L3D = "0";
						My.MyProject.Forms.Form2.L4G = "0";
						My.MyProject.Forms.Form2.L4D = "0";
						My.MyProject.Forms.Form2.L5G = Strings.Mid(bin_01_2, 1, 1);
						My.MyProject.Forms.Form2.L5D = Strings.Mid(bin_17_1, 3, 1);
						My.MyProject.Forms.Form2.L6G = Strings.Mid(bin_01_2, 1, 1);
						// In this branch L6D copies the first character of bin_17_1, where the
						// branch for selection 7 writes "0".
						My.MyProject.Forms.Form2.L6D = Strings.Mid(bin_17_1, 1, 1);
						My.MyProject.Forms.Form2.L7G = Strings.Mid(bin_17_2, 8, 1);
						My.MyProject.Forms.Form2.L7D = Strings.Mid(bin_17_2, 5, 1);
						My.MyProject.Forms.Form2.L8G = Strings.Mid(bin_17_1, 8, 1);
						My.MyProject.Forms.Form2.L8D = Strings.Mid(bin_17_1, 2, 1);
						My.MyProject.Forms.Form2.L9G = "0";
						My.MyProject.Forms.Form2.L9D = Strings.Mid(bin_17_1, 5, 1);
						My.MyProject.Forms.Form2.L10G = Strings.Mid(bin_17_1, 7, 1);
						My.MyProject.Forms.Form2.L10D = Strings.Mid(bin_17_1, 8, 1);
						// L11G is "1" when character 7 or 8 of bin_01_1 is "1". For example
						// "00000001" gives "1", and "11111100" gives "0". Both sides of | are
						// evaluated, which changes nothing because Mid has no side effects.
						if (Strings.Mid(bin_01_1, 7, 1) == "1" | Strings.Mid(bin_01_1, 8, 1) == "1") {
							My.MyProject.Forms.Form2.L11G = "1";
							}
						else {
							My.MyProject.Forms.Form2.L11G = "0";
							}

						// L11D applies the same either-or test to characters 5 and 6 of bin_01_1.
						if (Strings.Mid(bin_01_1, 5, 1) == "1" | Strings.Mid(bin_01_1, 6, 1) == "1") {
							My.MyProject.Forms.Form2.L11D = "1";
							}
						else {
							My.MyProject.Forms.Form2.L11D = "0";
							}

						// L12G is assigned here and L12D by the test on bin_01_5 just below.
						if (Strings.Mid(bin_01_1, 2, 1) == "1" | Strings.Mid(bin_01_1, 3, 1) == "1") {
							My.MyProject.Forms.Form2.L12G = "1";
							}
						else {
							My.MyProject.Forms.Form2.L12G = "0";
							}

						// L12D tests bin_01_5, the flag byte at position 36 of frame_2, at
						// characters 7 and 8.
						if (Strings.Mid(bin_01_5, 7, 1) == "1" | Strings.Mid(bin_01_5, 8, 1) == "1") {
							My.MyProject.Forms.Form2.L12D = "1";
							}
						else {
							My.MyProject.Forms.Form2.L12D = "0";
							}
						My.MyProject.Forms.Form2.L13G = "0";
						// L13D and L19G both copy character 4 of bin_01_2.
						My.MyProject.Forms.Form2.L13D = Strings.Mid(bin_01_2, 4, 1);
						My.MyProject.Forms.Form2.L14G = "0";
						My.MyProject.Forms.Form2.L14D = "0";
						My.MyProject.Forms.Form2.L15G = "0";
						My.MyProject.Forms.Form2.L15D = "0";
						// L16D is "1" when character 6 or 7 of bin_01_3 is "1". L16G is set after
						// it, and the order does not matter because the two are separate fields.
						if (Strings.Mid(bin_01_3, 6, 1) == "1" | Strings.Mid(bin_01_3, 7, 1) == "1") {
							My.MyProject.Forms.Form2.L16D = "1";
							}
						else {
							My.MyProject.Forms.Form2.L16D = "0";
							}
						My.MyProject.Forms.Form2.L16G = "0";
						// L17 to L19 copy characters of bin_01_2, except L19D, which comes from
						// bin_01_1. L18G and L18D both take character 5.
						My.MyProject.Forms.Form2.L17G = Strings.Mid(bin_01_2, 2, 1);
						My.MyProject.Forms.Form2.L17D = Strings.Mid(bin_01_2, 3, 1);
						My.MyProject.Forms.Form2.L18G = Strings.Mid(bin_01_2, 5, 1);
						My.MyProject.Forms.Form2.L18D = Strings.Mid(bin_01_2, 5, 1);
						My.MyProject.Forms.Form2.L19G = Strings.Mid(bin_01_2, 4, 1);
						My.MyProject.Forms.Form2.L19D = Strings.Mid(bin_01_1, 4, 1);
						// L20G is the only field here taken from the second mode byte, bin_17_2,
						// at character 6.
						My.MyProject.Forms.Form2.L20G = Strings.Mid(bin_17_2, 6, 1);
						My.MyProject.Forms.Form2.L20D = "0";

						}
					}

				// Selection "23" reads three frames. Each has its own length guard, but the Form2
				// table after them is always written.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "23") {
					TextBox4.Text = "9600,N,8,1";
					// These same three readers are used by one of the "47" variants, which decodes
					// them differently.
					frame_id = read_trame_id_7A3150();
					frame_1 = read_trame_7A_3151();
					frame_2 = read_trame_7A_3152();

					// Children 0 to 3 show the raw bytes at 24, 27, 30 and 33. The five bytes
					// after them are converted from hex to decimal text.
					if (Strings.Len(frame_id) > 20) {
						TreeView1.Nodes[3].Text = "Trame 3150: (identification) " + frame_id;
						TreeView1.Nodes[3].Nodes[0].Text = "Software:   " + Strings.Mid(frame_id, 24, 2);
						TreeView1.Nodes[3].Nodes[1].Text = "Day:   " + Strings.Mid(frame_id, 27, 2);
						TreeView1.Nodes[3].Nodes[2].Text = "Year:   " + Strings.Mid(frame_id, 30, 2);
						TreeView1.Nodes[3].Nodes[3].Text = "Month:   " + Strings.Mid(frame_id, 33, 2);
						// Each byte becomes decimal text with no padding. For example "0A" becomes
						// "10" and "03" becomes "3".
						renault_year = Conversions.ToString(Conversions.ToDecimal("&h" + Strings.Mid(frame_id, 36, 2)));
						renault_month = Conversions.ToString(Conversions.ToDecimal("&h" + Strings.Mid(frame_id, 39, 2)));
						renault_day = Conversions.ToString(Conversions.ToDecimal("&h" + Strings.Mid(frame_id, 42, 2)));
						renault_program = Conversions.ToString(Conversions.ToDecimal("&h" + Strings.Mid(frame_id, 45, 2)));
						renault_version = Conversions.ToString(Conversions.ToDecimal("&h" + Strings.Mid(frame_id, 48, 2)));
						// The five decimal texts are joined with nothing between them. For example
						// bytes 0A, 03, 0F, 01 and 02 give "10"+"3"+"15"+"1"+"2" = "1031512", so
						// the length of renault_no depends on the values.
						renault_no = renault_year + renault_month + renault_day + renault_program + renault_version;
						TreeView1.Nodes[3].Nodes[4].Text = "Renault No:   " + renault_no;
						// Program, version and calibration are shown as raw hex from positions 51,
						// 54 and 57.
						TreeView1.Nodes[3].Nodes[5].Text = "Program:   " + Strings.Mid(frame_id, 51, 2);
						TreeView1.Nodes[3].Nodes[6].Text = "Version:   " + Strings.Mid(frame_id, 54, 2);
						TreeView1.Nodes[3].Nodes[7].Text = "Calibration:   " + Strings.Mid(frame_id, 57, 2);

					}
					// Frame 3151 holds 18 bytes shown raw in alternating FLGPP and FLGPM pairs
					// from position 24 to 75. None is converted, so a frame just over 20
					// characters only gives blank labels.
					if (Strings.Len(frame_1) > 20) {
						TreeView1.Nodes[4].Text = "Trame 3151:  " + frame_1;
						TreeView1.Nodes[4].Nodes[0].Text = "FLGPP1:" + Strings.Mid(frame_1, 24, 2);
						TreeView1.Nodes[4].Nodes[1].Text = "FLGPM1:" + Strings.Mid(frame_1, 27, 2);
						TreeView1.Nodes[4].Nodes[2].Text = "FLGPP2:" + Strings.Mid(frame_1, 30, 2);
						TreeView1.Nodes[4].Nodes[3].Text = "FLGPM2:" + Strings.Mid(frame_1, 33, 2);
						TreeView1.Nodes[4].Nodes[4].Text = "FLGPP3:" + Strings.Mid(frame_1, 36, 2);
						TreeView1.Nodes[4].Nodes[5].Text = "FLGPM3:" + Strings.Mid(frame_1, 39, 2);
						TreeView1.Nodes[4].Nodes[6].Text = "FLGPP4:" + Strings.Mid(frame_1, 42, 2);
						TreeView1.Nodes[4].Nodes[7].Text = "FLGPM4:" + Strings.Mid(frame_1, 45, 2);
						TreeView1.Nodes[4].Nodes[8].Text = "FLGPP5:" + Strings.Mid(frame_1, 48, 2);
						TreeView1.Nodes[4].Nodes[9].Text = "FLGPM5:" + Strings.Mid(frame_1, 51, 2);
						TreeView1.Nodes[4].Nodes[10].Text = "FLGPP6:" + Strings.Mid(frame_1, 54, 2);
						TreeView1.Nodes[4].Nodes[11].Text = "FLGPM6:" + Strings.Mid(frame_1, 57, 2);
						TreeView1.Nodes[4].Nodes[12].Text = "FLGPP7:" + Strings.Mid(frame_1, 60, 2);
						TreeView1.Nodes[4].Nodes[13].Text = "FLGPM7:" + Strings.Mid(frame_1, 63, 2);
						TreeView1.Nodes[4].Nodes[14].Text = "FLGPP8:" + Strings.Mid(frame_1, 66, 2);
						TreeView1.Nodes[4].Nodes[15].Text = "FLGPM8:" + Strings.Mid(frame_1, 69, 2);
						TreeView1.Nodes[4].Nodes[16].Text = "FLGPP9:" + Strings.Mid(frame_1, 72, 2);
						TreeView1.Nodes[4].Nodes[17].Text = "FLGPM9:" + Strings.Mid(frame_1, 75, 2);

						// The flag table reads bin_01_1, taken from the byte at 24, and bin_01_2,
						// taken from the byte at 30. When frame_1 fails its guard, both keep
						// "00000000".
						bin_01_1 = HexToBin(Strings.Mid(frame_1, 24, 2));
						bin_01_2 = HexToBin(Strings.Mid(frame_1, 30, 2));
					}

					// The guard of more than 102 characters covers the last field, which runs from
					// position 102 to 103.
					if (Strings.Len(frame_2) > 102) {
						TreeView1.Nodes[5].Text = "Trame 3152:  " + frame_2;
						TreeView1.Nodes[5].Nodes[0].Text = "FLGPP1:" + Strings.Mid(frame_2, 24, 2);
						TreeView1.Nodes[5].Nodes[1].Text = "FLGPM1:" + Strings.Mid(frame_2, 27, 2);
						TreeView1.Nodes[5].Nodes[2].Text = "FLGPP2:" + Strings.Mid(frame_2, 30, 2);
						TreeView1.Nodes[5].Nodes[3].Text = "FLGPM2:" + Strings.Mid(frame_2, 33, 2);
						// The engine speed is two bytes, high byte first, with no scaling. For
						// example "0B" and "B8" give &h0BB8 = 3000, shown as "3000".
						TreeView1.Nodes[5].Nodes[4].Text = "RPM:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 36, 2) + Strings.Mid(frame_2, 39, 2)), "#0000");
						// Example: "01" and "F4" give 500, and 500*0.004 = 2, shown as "002.00".
						TreeView1.Nodes[5].Nodes[5].Text = "INJ:   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 42, 2) + Strings.Mid(frame_2, 45, 2))) * 0.004, "#000.00");
						TreeView1.Nodes[5].Nodes[6].Text = "AVC:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 48, 2)), "#000");
						// Example: "80" gives 128*3.7+103 = 576.6, which "#0000" shows as "0577".
						TreeView1.Nodes[5].Nodes[7].Text = "MAP: (mB)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 51, 2))) * 3.7 + 103, "#0000");
						TreeView1.Nodes[5].Nodes[8].Text = "THROTTLE: (Pos)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 54, 2)), "#000");
						// Example: "40" gives 64*9.7 = 620.8, shown as "0621".
						TreeView1.Nodes[5].Nodes[9].Text = "LAMBDA: (mV)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 57, 2))) * 9.7, "#0000");
						// The same formula is used for this and the next value. "80" gives
						// 128*0.625-40 = 40, shown as "040".
						TreeView1.Nodes[5].Nodes[10].Text = "ECT: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 60, 2))) * 0.625 - 40, "#000");
						TreeView1.Nodes[5].Nodes[11].Text = "IAT: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 63, 2))) * 0.625 - 40, "#000");
						// Example: "80" gives 128*0.0312+8 = 11.9936, which "#00.0" shows as
						// "12.0".
						TreeView1.Nodes[5].Nodes[12].Text = "VBAT: (V)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 66, 2))) * 0.0312 + 8, "#00.0");
						TreeView1.Nodes[5].Nodes[13].Text = "VS: (km/h)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 69, 2)), "#000");
						TreeView1.Nodes[5].Nodes[14].Text = "CLIQ: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 72, 2)), "#000");
						TreeView1.Nodes[5].Nodes[15].Text = "CORR CLIQ: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 75, 2)), "#000");
						TreeView1.Nodes[5].Nodes[16].Text = "RICHESSE: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 78, 2)), "#000");
						TreeView1.Nodes[5].Nodes[17].Text = "RICHESSE OFFSET: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 81, 2)), "#000");
						TreeView1.Nodes[5].Nodes[18].Text = "RICHESSE GAIN: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 84, 2)), "#000");
						// Two bytes, at 87 and 90, are joined high byte first and shown unscaled
						// with four digits.
						TreeView1.Nodes[5].Nodes[19].Text = "RR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 87, 2) + Strings.Mid(frame_2, 90, 2)), "#0000");
						TreeView1.Nodes[5].Nodes[20].Text = "RCO RR: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 93, 2)), "#000");
						TreeView1.Nodes[5].Nodes[21].Text = "APR RR: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 96, 2)), "#000");
						// The slope is negative here, so a larger byte gives a smaller value. "80"
						// gives 128*-3.7+1043 = 569.4, shown as "0569", and "00" gives "1043".
						TreeView1.Nodes[5].Nodes[22].Text = "AAP: (mB)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 99, 2))) * -3.7 + 1043, "#0000");
						TreeView1.Nodes[5].Nodes[23].Text = "CORR RR: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 102, 2)), "#000");
					}

					// This table sits outside the frame guards, so it is written on every tick of
					// this branch. If frame 3151 was short, every copied character comes from the
					// "00000000" defaults.
					My.MyProject.Forms.Form2.L1G = "0";
					My.MyProject.Forms.Form2.L1D = "1";
					My.MyProject.Forms.Form2.L2G = "0";
					My.MyProject.Forms.Form2.L2D = "0";
					My.MyProject.Forms.Form2.L3G = "0";
					My.MyProject.Forms.Form2.L3D = "0";
					My.MyProject.Forms.Form2.L4G = "0";
					My.MyProject.Forms.Form2.L4D = "0";
					// Only L5, L6, L8, L9, L10 and L14G carry frame data. All of it comes from
					// characters of bin_01_1, plus the first character of bin_01_2 for L5G and
					// L14G.
					My.MyProject.Forms.Form2.L5G = Strings.Mid(bin_01_2, 1, 1);
					My.MyProject.Forms.Form2.L5D = Strings.Mid(bin_01_1, 5, 1);
					My.MyProject.Forms.Form2.L6G = "0";
					My.MyProject.Forms.Form2.L6D = Strings.Mid(bin_01_1, 4, 1);
					My.MyProject.Forms.Form2.L7G = "0";
					My.MyProject.Forms.Form2.L7D = "0";
					My.MyProject.Forms.Form2.L8G = Strings.Mid(bin_01_1, 3, 1);
					My.MyProject.Forms.Form2.L8D = Strings.Mid(bin_01_1, 1, 1);
					My.MyProject.Forms.Form2.L9G = "0";
					My.MyProject.Forms.Form2.L9D = Strings.Mid(bin_01_1, 6, 1);
					My.MyProject.Forms.Form2.L10G = Strings.Mid(bin_01_1, 2, 1);
					My.MyProject.Forms.Form2.L10D = Strings.Mid(bin_01_1, 7, 1);
					My.MyProject.Forms.Form2.L11G = "0";
					My.MyProject.Forms.Form2.L11D = "0";
					My.MyProject.Forms.Form2.L12G = "0";
					My.MyProject.Forms.Form2.L12D = "0";
					My.MyProject.Forms.Form2.L13G = "0";
					My.MyProject.Forms.Form2.L13D = "0";
					My.MyProject.Forms.Form2.L14G = Strings.Mid(bin_01_2, 1, 1);
					My.MyProject.Forms.Form2.L14D = "0";
					My.MyProject.Forms.Form2.L15G = "0";
					My.MyProject.Forms.Form2.L15D = "0";
					My.MyProject.Forms.Form2.L16G = "0";
					My.MyProject.Forms.Form2.L16D = "0";
					My.MyProject.Forms.Form2.L17G = "0";
					My.MyProject.Forms.Form2.L17D = "0";
					My.MyProject.Forms.Form2.L18G = "0";
					My.MyProject.Forms.Form2.L18D = "0";
					My.MyProject.Forms.Form2.L19G = "0";
					My.MyProject.Forms.Form2.L19D = "0";
					My.MyProject.Forms.Form2.L20G = "0";
					My.MyProject.Forms.Form2.L20D = "0";


				}

				// This branch runs only when Form2's selection is "27-1" or "27-2" and this form's
				// variant matches. The other "27" variant is tested separately below.
				if ((My.MyProject.Forms.Form2.ComboBox1.Text == "27-1" | My.MyProject.Forms.Form2.ComboBox1.Text == "27-2") & ComboBox1.Text == "Sirius 32") {


					// This branch writes the 10400 rate. The branches for 6 to 23 and for 39 write
					// 9600.
					TextBox4.Text = "10400,N,8,1";



					// Strings.Mid(…, 36, 78) drops the first 35 characters and keeps at most 78,
					// which is 26 three-character slots. The byte at frame position 36 becomes
					// position 1, so the fields below start at 1, 4, 7 and so on.
					frame_id_1 = Strings.Mid(read_trame_A9(), 36, 78);
					// The second frame is cut the same way, from position 36, and keeps at most 66
					// characters, which is 22 slots.
					frame_id_2 = Strings.Mid(read_trame_AA(), 36, 66);



					// The guard of more than 50 characters covers every field read below. The last
					// one ends at position 41.
					if (Strings.Len(frame_id_1) > 50) {
						TreeView1.Nodes[10].Text = "Trame 21A9:" + frame_id_1;
						// Example: "0B" at 1 and "B8" at 4 give 3000, shown as "3000".
						TreeView1.Nodes[10].Nodes[0].Text = "RPM:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 1, 2) + Strings.Mid(frame_id_1, 4, 2)), "#0000");
						// The battery, pressure, temperature and lambda values use the same
						// formulas as the "23" branch, only at shifted positions.
						TreeView1.Nodes[10].Nodes[1].Text = "VBAT: (V)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 7, 2))) * 0.0312 + 8, "#00.0");
						TreeView1.Nodes[10].Nodes[2].Text = "MAP: (mB)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 10, 2))) * 3.7 + 103, "#0000");
						TreeView1.Nodes[10].Nodes[3].Text = "THROTTLE: (Pos)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 13, 2)), "#000");
						TreeView1.Nodes[10].Nodes[4].Text = "ECT: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 16, 2))) * 0.625 - 40, "#000");
						TreeView1.Nodes[10].Nodes[5].Text = "IAT: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 19, 2))) * 0.625 - 40, "#000");
						TreeView1.Nodes[10].Nodes[6].Text = "LAMBDA 1: (mV)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 22, 2))) * 9.7, "#0000");
						TreeView1.Nodes[10].Nodes[7].Text = "LAMBDA 2: (mV)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 25, 2))) * 9.7, "#0000");
						TreeView1.Nodes[10].Nodes[8].Text = "VS: (km/h)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 28, 2)), "#000");
						TreeView1.Nodes[10].Nodes[9].Text = "STAT: (pos)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 31, 2)), "#000");
						// Example: "80" gives 128*-3.7+1043 = 569.4, shown as "0569".
						TreeView1.Nodes[10].Nodes[10].Text = "AAP: (mB)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 34, 2))) * -3.7 + 1043, "#0000");
						TreeView1.Nodes[10].Nodes[11].Text = "CLIQ: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 37, 2)), "#000");
						TreeView1.Nodes[10].Nodes[12].Text = "AVC: (°)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_1, 40, 2)), "#000");
					}

					// Fields in the second cut frame also start at position 1 and step three
					// characters. The last one, CONS, joins the bytes at 31 and 34.
					if (Strings.Len(frame_id_2) > 20) {
						TreeView1.Nodes[11].Text = "Trame 21AA:" + frame_id_2;
						// Engine speed is again two bytes, high byte first, at positions 1 and 4.
						TreeView1.Nodes[11].Nodes[0].Text = "RPM:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_2, 1, 2) + Strings.Mid(frame_id_2, 4, 2)), "#0000");
						TreeView1.Nodes[11].Nodes[1].Text = "RR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_2, 7, 2)), "#000");
						TreeView1.Nodes[11].Nodes[2].Text = "RR OFS:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_2, 10, 2)), "#000");
						TreeView1.Nodes[11].Nodes[3].Text = "RR GAIN:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_2, 13, 2)), "#000");
						TreeView1.Nodes[11].Nodes[4].Text = "INJ:   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_2, 16, 2) + Strings.Mid(frame_id_2, 19, 2))) * 0.004, "#000.00");
						TreeView1.Nodes[11].Nodes[5].Text = "AVC:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_2, 22, 2)), "#000");
						TreeView1.Nodes[11].Nodes[6].Text = "EGR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_2, 25, 2)), "#000");
						TreeView1.Nodes[11].Nodes[7].Text = "RCO CAN:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_2, 28, 2)), "#000");
						// Example: "01" and "F4" give 500, and 500*0.1 = 50, which "#000.00" shows
						// as "050.00".
						TreeView1.Nodes[11].Nodes[8].Text = "CONS: (l/h)  " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_id_2, 31, 2) + Strings.Mid(frame_id_2, 34, 2))) * 0.1, "#000.00");
					}
					}


				// The other "27" variant reads only the data frame. It writes into node 2 rather
				// than nodes 3 to 5.
				if ((My.MyProject.Forms.Form2.ComboBox1.Text == "27-1" | My.MyProject.Forms.Form2.ComboBox1.Text == "27-2") & ComboBox1.Text == "Fenix 5") {

					TextBox4.Text = "10400,N,8,1";


					// This uses the same reader as the "23" branch, but the layout differs. Five
					// raw bytes come first, at 24 to 36, so engine speed sits at 39 and 42.
					frame_2 = read_trame_7A_3152();


					// The last field read ends at position 124, so the frame must reach that
					// length. The guard below ensures it.
					if (Strings.Len(frame_2) > 123) {
						TreeView1.Nodes[2].Text = "Trame 3152:" + frame_2;
						TreeView1.Nodes[2].Nodes[0].Text = "DEF:   " + Strings.Mid(frame_2, 24, 2);
						TreeView1.Nodes[2].Nodes[1].Text = "ETALOG:   " + Strings.Mid(frame_2, 27, 2);
						TreeView1.Nodes[2].Nodes[2].Text = "ETAIN1:   " + Strings.Mid(frame_2, 30, 2);
						TreeView1.Nodes[2].Nodes[3].Text = "ETAIN2:   " + Strings.Mid(frame_2, 33, 2);
						TreeView1.Nodes[2].Nodes[4].Text = "ETAOUT:   " + Strings.Mid(frame_2, 36, 2);
						// Example: "0B" and "B8" give 3000, shown as "3000".
						TreeView1.Nodes[2].Nodes[5].Text = "RPM:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 39, 2) + Strings.Mid(frame_2, 42, 2)), "#0000");
						TreeView1.Nodes[2].Nodes[6].Text = "INJ:   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 45, 2) + Strings.Mid(frame_2, 48, 2))) * 0.004, "#000.00");
						TreeView1.Nodes[2].Nodes[7].Text = "AVANCE:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 51, 2)), "#000");
						TreeView1.Nodes[2].Nodes[8].Text = "MAP: (mB)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 54, 2))) * 3.7 + 103, "#0000");
						TreeView1.Nodes[2].Nodes[9].Text = "POS: (step)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 57, 2)), "#000");
						TreeView1.Nodes[2].Nodes[10].Text = "LAMBDA: (mV)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 60, 2))) * 9.7, "#0000");
						TreeView1.Nodes[2].Nodes[11].Text = "ECT: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 63, 2))) * 0.625 - 40, "#000");
						TreeView1.Nodes[2].Nodes[12].Text = "IAT: (°C)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 66, 2))) * 0.625 - 40, "#000");
						TreeView1.Nodes[2].Nodes[13].Text = "VBAT: (V)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 69, 2))) * 0.0312 + 8, "#00.0");
						TreeView1.Nodes[2].Nodes[14].Text = "VITESSE: (km/h)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 72, 2)), "#000");
						TreeView1.Nodes[2].Nodes[15].Text = "CLIQ: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 75, 2)), "#000");
						TreeView1.Nodes[2].Nodes[16].Text = "CORR CLIQ: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 78, 2)), "#000");
						TreeView1.Nodes[2].Nodes[17].Text = "RICHESSE: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 81, 2)), "#000");
						TreeView1.Nodes[2].Nodes[18].Text = "RICHESSE OFFSET: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 84, 2)), "#000");
						TreeView1.Nodes[2].Nodes[19].Text = "RICHESSE GAIN: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 87, 2)), "#000");
						TreeView1.Nodes[2].Nodes[20].Text = "RR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 90, 2) + Strings.Mid(frame_2, 93, 2)), "#0000");
						TreeView1.Nodes[2].Nodes[21].Text = "RCO RR: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 96, 2)), "#000");
						TreeView1.Nodes[2].Nodes[22].Text = "APR RR: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 99, 2)), "#000");
						TreeView1.Nodes[2].Nodes[23].Text = "AAP: (mB)   " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 102, 2))) * -3.7 + 1043, "#0000");
						TreeView1.Nodes[2].Nodes[24].Text = "CORR RR: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 105, 2)), "#000");
						TreeView1.Nodes[2].Nodes[25].Text = "RCO RR: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 108, 2)), "#000");
						TreeView1.Nodes[2].Nodes[26].Text = "RCO PURGE: (val)   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 111, 2)), "#000");
						// The two bytes at 114 and 117 are joined and scaled by 0.1. "01" and "F4"
						// give "050.00".
						TreeView1.Nodes[2].Nodes[27].Text = "CONS: (l/h)  " + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 114, 2) + Strings.Mid(frame_2, 117, 2))) * 0.1, "#000.00");
						TreeView1.Nodes[2].Nodes[28].Text = "OFFSET RR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 120, 2)), "#000");
						// This last field, at positions 123 to 124, sets the length the guard must
						// cover.
						TreeView1.Nodes[2].Nodes[29].Text = "GAIN RR:   " + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 123, 2)), "#000");
					}

					}

				// Selection "32" reads only the identification frame. If it is longer than 10
				// characters, the frame is shown raw in the node 3 title.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "32") {
					TextBox4.Text = "10400,N,8,1";
					frame_id = read_trame_id_513150();
					if (Strings.Len(frame_id) > 10) {
						TreeView1.Nodes[3].Text = "Trame 3150: (identification) " + frame_id;
					}
				}
				// Selection "33" only sets the settings string.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "33") {
					TextBox4.Text = "10400,N,8,1";
				}
				// Selection "39" has no length guards. Every value is plain Mid text, so a short
				// or empty frame gives blank or partial labels rather than a conversion.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "39") {
					TextBox4.Text = "9600,N,8,1";
					frame_id = read_trame_id_2F_3150();
					TreeView1.Nodes[3].Text = "Trame 3150: (identification) " + frame_id;
					// These slices span several bytes with their separators. A length of 3n-1
					// covers n bytes, so 14 characters from 24 give five bytes and 8 from 39 give
					// three.
					TreeView1.Nodes[3].Nodes[0].Text = "No Renault:   " + Strings.Mid(frame_id, 24, 14);
					TreeView1.Nodes[3].Nodes[1].Text = "No Supplier:   " + Strings.Mid(frame_id, 39, 8);
					TreeView1.Nodes[3].Nodes[2].Text = "No Hardware:   " + Strings.Mid(frame_id, 48, 14);
					TreeView1.Nodes[3].Nodes[3].Text = "No Program:   " + Strings.Mid(frame_id, 63, 5);
					TreeView1.Nodes[3].Nodes[4].Text = "Version Program:   " + Strings.Mid(frame_id, 69, 5);
					TreeView1.Nodes[3].Nodes[5].Text = "No Calibration:   " + Strings.Mid(frame_id, 75, 5);
					TreeView1.Nodes[3].Nodes[6].Text = "Other:   " + Strings.Mid(frame_id, 80, 13);


					// Frame 3151 is read and shown raw in one step. It is not kept in a local
					// because nothing is decoded from it.
					TreeView1.Nodes[4].Text = "Trame 3151: " + read_trame_2F_3151();
					frame_2 = read_trame_2F_3152();
					TreeView1.Nodes[5].Text = "Trame 3152: " + frame_2;
					// Each slice here is three characters, one byte plus the character after it.
					TreeView1.Nodes[5].Nodes[0].Text = "Configuration:   " + Strings.Mid(frame_2, 24, 3);
					TreeView1.Nodes[5].Nodes[1].Text = "Configuration:   " + Strings.Mid(frame_2, 27, 3);
					TreeView1.Nodes[5].Nodes[2].Text = "TMPDESAC:   " + Strings.Mid(frame_2, 30, 3);
					TreeView1.Nodes[5].Nodes[3].Text = "TMPANTSCAM:   " + Strings.Mid(frame_2, 33, 3);
					TreeView1.Nodes[5].Nodes[4].Text = "DT2:   " + Strings.Mid(frame_2, 36, 3);
					TreeView1.Nodes[5].Nodes[5].Text = "DT3:   " + Strings.Mid(frame_2, 39, 3);
					TreeView1.Nodes[5].Nodes[6].Text = "DT4:   " + Strings.Mid(frame_2, 42, 3);


					// Frames 3251 and 3353 are read and shown raw only, in nodes 6 and 7.
					TreeView1.Nodes[6].Text = "Trame 3251: " + read_trame_2F_3251();
					TreeView1.Nodes[7].Text = "Trame 3353: " + read_trame_2F_3353();
				}

				if (My.MyProject.Forms.Form2.ComboBox1.Text == "40") {
					TextBox4.Text = "10400,N,8,1";
					// frame_id is not read in this branch, so it holds the empty string it
					// was given at the start of the tick.
					TreeView1.Nodes[0].Text = "Trame 2180:" + frame_id;
					// Every Mid on the empty frame_id gives "", so each child node shows only its
					// prefix, such as "ECU:".
					TreeView1.Nodes[0].Nodes[0].Text = "ECU:" + Strings.Mid(frame_id, 1, 14);
					TreeView1.Nodes[0].Nodes[1].Text = "Diag:" + Strings.Mid(frame_id, 13, 2);
					TreeView1.Nodes[0].Nodes[2].Text = "Supplier:" + Strings.Mid(frame_id, 16, 4);
					TreeView1.Nodes[0].Nodes[3].Text = "Hardware:" + Strings.Mid(frame_id, 20, 8);
					TreeView1.Nodes[0].Nodes[4].Text = "Program:" + Strings.Mid(frame_id, 28, 14);
					TreeView1.Nodes[0].Nodes[5].Text = "Version:" + Strings.Mid(frame_id, 43, 5);
					TreeView1.Nodes[0].Nodes[6].Text = "Calibration:" + Strings.Mid(frame_id, 49, 5);
				}

				// Selection "41" writes the same labels to node 0 as selection "40", from a
				// frame_id that this branch never reads either.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "41") {
					TextBox4.Text = "10400,N,8,1";
					TreeView1.Nodes[0].Text = "Trame 2180:" + frame_id;
					TreeView1.Nodes[0].Nodes[0].Text = "ECU:" + Strings.Mid(frame_id, 1, 14);
					TreeView1.Nodes[0].Nodes[1].Text = "Diag:" + Strings.Mid(frame_id, 13, 2);
					TreeView1.Nodes[0].Nodes[2].Text = "Supplier:" + Strings.Mid(frame_id, 16, 4);
					TreeView1.Nodes[0].Nodes[3].Text = "Hardware:" + Strings.Mid(frame_id, 20, 8);
					TreeView1.Nodes[0].Nodes[4].Text = "Program:" + Strings.Mid(frame_id, 28, 14);
					TreeView1.Nodes[0].Nodes[5].Text = "Version:" + Strings.Mid(frame_id, 43, 5);
					TreeView1.Nodes[0].Nodes[6].Text = "Calibration:" + Strings.Mid(frame_id, 49, 5);
					}

				// Selections "45-1" and "45-2" read four frames and show them raw, with no length
				// guards.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "45-1" | My.MyProject.Forms.Form2.ComboBox1.Text == "45-2") {
					TextBox4.Text = "10400,N,8,1";
					frame_id = read_trame_id_ae3150();
					frame_2 = read_trame_3151();
					frame_3 = read_trame_3152();
					frame_4 = read_trame_3153();

					// The six identification children get fixed labels only. No value is cut from
					// frame_id.
					TreeView1.Nodes[3].Text = "Trame 50: (identification) " + frame_id;
					TreeView1.Nodes[3].Nodes[0].Text = "Reference Renault:";
					TreeView1.Nodes[3].Nodes[1].Text = "Numero client:";
					TreeView1.Nodes[3].Nodes[2].Text = "Numero application:";
					TreeView1.Nodes[3].Nodes[3].Text = "Version soft:";
					TreeView1.Nodes[3].Nodes[4].Text = "Version hard:";
					TreeView1.Nodes[3].Nodes[5].Text = "Indice evolution:";

					// The three data frames are kept in frame_2, frame_3 and frame_4, and each
					// goes raw into the title of node 4, 5 or 6.
					TreeView1.Nodes[4].Text = "Trame 51:" + frame_2;
					TreeView1.Nodes[5].Text = "Trame 52:" + frame_3;
					TreeView1.Nodes[6].Text = "Trame 53:" + frame_4;
					}
				// This "47" variant reads the same three frames as the "23" branch. It differs in
				// how the identification bytes and frame 3152 are decoded.
				if ((My.MyProject.Forms.Form2.ComboBox1.Text == "47-1" | My.MyProject.Forms.Form2.ComboBox1.Text == "47-2") & ComboBox1.Text == "Motronic 4.4.2") {
					TextBox4.Text = "10400,N,8,1";
					frame_id = read_trame_id_7A3150();
					frame_1 = read_trame_7A_3151();
					frame_2 = read_trame_7A_3152();

					// Children 0 to 3 and 5 to 7 take the same positions as in the "23" branch.
					if (Strings.Len(frame_id) > 20) {
						TreeView1.Nodes[3].Text = "Trame 3150:" + frame_id;
						TreeView1.Nodes[3].Nodes[0].Text = "Software:   " + Strings.Mid(frame_id, 24, 2);
						TreeView1.Nodes[3].Nodes[1].Text = "Day:   " + Strings.Mid(frame_id, 27, 2);
						TreeView1.Nodes[3].Nodes[2].Text = "Year:   " + Strings.Mid(frame_id, 30, 2);
						TreeView1.Nodes[3].Nodes[3].Text = "Month:   " + Strings.Mid(frame_id, 33, 2);
						// Here the five identification bytes stay as raw hex text instead of being
						// converted to decimal. Bytes 0A, 03, 0F, 01 and 02 give "0A030F0102",
						// always ten characters when the frame reaches position 49.
						renault_year = Strings.Mid(frame_id, 36, 2);
						renault_month = Strings.Mid(frame_id, 39, 2);
						renault_day = Strings.Mid(frame_id, 42, 2);
						renault_program = Strings.Mid(frame_id, 45, 2);
						renault_version = Strings.Mid(frame_id, 48, 2);
						renault_no = renault_year + renault_month + renault_day + renault_program + renault_version;
						TreeView1.Nodes[3].Nodes[4].Text = "Renault No:   " + renault_no;
						TreeView1.Nodes[3].Nodes[5].Text = "Program:   " + Strings.Mid(frame_id, 51, 2);
						TreeView1.Nodes[3].Nodes[6].Text = "Version:   " + Strings.Mid(frame_id, 54, 2);
						TreeView1.Nodes[3].Nodes[7].Text = "Calibration:   " + Strings.Mid(frame_id, 57, 2);

					}


					// Frame 3151 is shown as 18 raw bytes from 24 to 75, the same as in the "23"
					// branch.
					if (Strings.Len(frame_1) > 20) {
						TreeView1.Nodes[4].Text = "Trame 3151:  " + frame_1;
						TreeView1.Nodes[4].Nodes[0].Text = "FLGPP1:" + Strings.Mid(frame_1, 24, 2);
						TreeView1.Nodes[4].Nodes[1].Text = "FLGPM1:" + Strings.Mid(frame_1, 27, 2);
						TreeView1.Nodes[4].Nodes[2].Text = "FLGPP2:" + Strings.Mid(frame_1, 30, 2);
						TreeView1.Nodes[4].Nodes[3].Text = "FLGPM2:" + Strings.Mid(frame_1, 33, 2);
						TreeView1.Nodes[4].Nodes[4].Text = "FLGPP3:" + Strings.Mid(frame_1, 36, 2);
						TreeView1.Nodes[4].Nodes[5].Text = "FLGPM3:" + Strings.Mid(frame_1, 39, 2);
						TreeView1.Nodes[4].Nodes[6].Text = "FLGPP4:" + Strings.Mid(frame_1, 42, 2);
						TreeView1.Nodes[4].Nodes[7].Text = "FLGPM4:" + Strings.Mid(frame_1, 45, 2);
						TreeView1.Nodes[4].Nodes[8].Text = "FLGPP5:" + Strings.Mid(frame_1, 48, 2);
						TreeView1.Nodes[4].Nodes[9].Text = "FLGPM5:" + Strings.Mid(frame_1, 51, 2);
						TreeView1.Nodes[4].Nodes[10].Text = "FLGPP6:" + Strings.Mid(frame_1, 54, 2);
						TreeView1.Nodes[4].Nodes[11].Text = "FLGPM6:" + Strings.Mid(frame_1, 57, 2);
						TreeView1.Nodes[4].Nodes[12].Text = "FLGPP7:" + Strings.Mid(frame_1, 60, 2);
						TreeView1.Nodes[4].Nodes[13].Text = "FLGPM7:" + Strings.Mid(frame_1, 63, 2);
						TreeView1.Nodes[4].Nodes[14].Text = "FLGPP8:" + Strings.Mid(frame_1, 66, 2);
						TreeView1.Nodes[4].Nodes[15].Text = "FLGPM8:" + Strings.Mid(frame_1, 69, 2);
						TreeView1.Nodes[4].Nodes[16].Text = "FLGPP9:" + Strings.Mid(frame_1, 72, 2);
						TreeView1.Nodes[4].Nodes[17].Text = "FLGPM9:" + Strings.Mid(frame_1, 75, 2);

						bin_01_1 = HexToBin(Strings.Mid(frame_1, 24, 2));
						bin_01_2 = HexToBin(Strings.Mid(frame_1, 30, 2));

						}

					// In this layout the first shown byte is at 27, so the byte at 24 is never
					// displayed. Engine speed follows the five status bytes, at 42 and 45.
					if (Strings.Len(frame_2) > 102) {
						TreeView1.Nodes[5].Text = "Trame 3152:  " + frame_2;
						TreeView1.Nodes[5].Nodes[0].Text = "ETAIN1:" + Strings.Mid(frame_2, 27, 2);
						TreeView1.Nodes[5].Nodes[1].Text = "ETAIN2:" + Strings.Mid(frame_2, 30, 2);
						TreeView1.Nodes[5].Nodes[2].Text = "ETALOG1:" + Strings.Mid(frame_2, 33, 2);
						TreeView1.Nodes[5].Nodes[3].Text = "ETALOG2:" + Strings.Mid(frame_2, 36, 2);
						TreeView1.Nodes[5].Nodes[4].Text = "ETAOUT:" + Strings.Mid(frame_2, 39, 2);
						// All the labels of this node are cut from frame_2.
						TreeView1.Nodes[5].Nodes[5].Text = "RPM:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 42, 2) + Strings.Mid(frame_2, 45, 2)), "#0000");
						TreeView1.Nodes[5].Nodes[6].Text = "VBAT:" + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 48, 2))) * 0.0312 + 8, "#00.0");
						TreeView1.Nodes[5].Nodes[7].Text = "POS:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 51, 2)), "#000");
						TreeView1.Nodes[5].Nodes[8].Text = "POS:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 54, 2)), "#000");
						// Example: "80" gives 128*0.625-40 = 40, shown as "040". IAT at 60 uses
						// the same formula.
						TreeView1.Nodes[5].Nodes[9].Text = "ECT:" + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 57, 2))) * 0.625 - 40, "#000");
						TreeView1.Nodes[5].Nodes[10].Text = "IAT:" + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 60, 2))) * 0.625 - 40, "#000");
						TreeView1.Nodes[5].Nodes[11].Text = "VITESSE:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 63, 2)), "#000");
						// Example: "80" gives 128*3.7+103 = 576.6, shown as "0577".
						TreeView1.Nodes[5].Nodes[12].Text = "MAP:" + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 66, 2))) * 3.7 + 103, "#0000");
						TreeView1.Nodes[5].Nodes[13].Text = "AAP:" + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 69, 2))) * -3.7 + 1043, "#0000");
						TreeView1.Nodes[5].Nodes[14].Text = "CHARGE MOTEUR:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 72, 2)), "#000");
						TreeView1.Nodes[5].Nodes[15].Text = "CONSIGNE RALENTI:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 75, 2)), "#000");
						TreeView1.Nodes[5].Nodes[16].Text = "CORR CLIQ:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 78, 2)), "#000");
						TreeView1.Nodes[5].Nodes[17].Text = "RICHESSE:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 81, 2)), "#000");
						TreeView1.Nodes[5].Nodes[18].Text = "RICHESSE OFFSET:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 84, 2)), "#000");
						TreeView1.Nodes[5].Nodes[19].Text = "RICHESSE GAIN:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 87, 2)), "#000");
						TreeView1.Nodes[5].Nodes[20].Text = "RR:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 90, 2)), "#000");
						TreeView1.Nodes[5].Nodes[21].Text = "RCO RR:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 93, 2)), "#000");
						TreeView1.Nodes[5].Nodes[22].Text = "APR RR:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 96, 2)), "#000");
						TreeView1.Nodes[5].Nodes[23].Text = "AAP:" + Strings.Format(Convert.ToDouble(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 99, 2))) * -3.7 + 1043, "#0000");
						TreeView1.Nodes[5].Nodes[24].Text = "CORR RR:" + Strings.Format(Conversions.ToDecimal("&h" + Strings.Mid(frame_2, 102, 2)), "#000");

					}

					// This variant writes only L1 to L4, with fixed values. L5 onward keep
					// whatever was last written to them.
					My.MyProject.Forms.Form2.L1G = "0";
					My.MyProject.Forms.Form2.L1D = "1";
					My.MyProject.Forms.Form2.L2G = "0";
					My.MyProject.Forms.Form2.L2D = "0";
					My.MyProject.Forms.Form2.L3G = "0";
					My.MyProject.Forms.Form2.L3D = "0";
					My.MyProject.Forms.Form2.L4G = "0";
					My.MyProject.Forms.Form2.L4D = "0";
					}

				// This "47" variant reads only the identification frame. If it is longer than 20
				// characters, the frame is shown raw in the node 2 title.
				if ((My.MyProject.Forms.Form2.ComboBox1.Text == "47-1" | My.MyProject.Forms.Form2.ComboBox1.Text == "47-2") & ComboBox1.Text == "Motronic 1.7") {
					TextBox4.Text = "10400,N,8,1";
					frame_id = read_trame_id_7A3150();

					if (Strings.Len(frame_id) > 20) {
						TreeView1.Nodes[2].Text = "Trame 3150:" + frame_id;
					}

				}
				// The last "47" variant uses read_trame_id. A frame longer than 20 characters is
				// shown raw as the title of node 2.
				if ((My.MyProject.Forms.Form2.ComboBox1.Text == "47-1" | My.MyProject.Forms.Form2.ComboBox1.Text == "47-2") & ComboBox1.Text == "Motronic 7.0") {
					TextBox4.Text = "10400,N,8,1";
					frame_id = read_trame_id();
					if (Strings.Len(frame_id) > 20) {
						TreeView1.Nodes[2].Text = "Trame 2180:" + frame_id;
					}
				}

				// Selection "48" has no length guards. Every value is Mid text, so short frames
				// give blank labels.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "48") {
					TextBox4.Text = "10400,N,8,1";
					frame_id = read_trame_id_2C3150();
					TreeView1.Nodes[3].Text = "Trame 3150: (identification) " + frame_id;
					// Five characters from 18 cover two bytes and the character between them.
					TreeView1.Nodes[3].Nodes[2].Text = "Selection Salve 1:   " + Strings.Mid(frame_id, 18, 5);
					TreeView1.Nodes[3].Nodes[2].Text = "Numero fournisseur:   " + Strings.Mid(frame_id, 24, 2);
					// The three "Version electronique" nodes show, from the byte at 27, its first
					// digit, both digits, and its second digit.
					TreeView1.Nodes[3].Nodes[3].Text = "Version electronique:   " + Strings.Mid(frame_id, 27, 1);
					TreeView1.Nodes[3].Nodes[4].Text = "Version electronique:   " + Strings.Mid(frame_id, 27, 2);
					TreeView1.Nodes[3].Nodes[5].Text = "Version electronique:   " + Strings.Mid(frame_id, 28, 1);
					// Fifteen characters from 30 cover five bytes with their separators.
					TreeView1.Nodes[3].Nodes[6].Text = "No Renault:   " + Strings.Mid(frame_id, 30, 15);
					TreeView1.Nodes[3].Nodes[7].Text = "Indice No Renault:   " + Strings.Mid(frame_id, 45, 2);
					TreeView1.Nodes[3].Nodes[8].Text = "Configuration du systeme:   " + Strings.Mid(frame_id, 48, 2);
					TreeView1.Nodes[3].Nodes[9].Text = "Type vehicule hote:   " + Strings.Mid(frame_id, 51, 2);
					TreeView1.Nodes[3].Nodes[10].Text = "Your EEPROM:   " + Strings.Mid(frame_id, 54, 2);
					TreeView1.Nodes[3].Nodes[11].Text = "Mois EEPROM:   " + Strings.Mid(frame_id, 57, 2);
					TreeView1.Nodes[3].Nodes[12].Text = "Annee EEPROM:   " + Strings.Mid(frame_id, 60, 2);

					// Frame 3151 is decoded into children 1 to 15. Child 0 is not written, and the
					// status bytes are read from position 22, three characters apart.
					frame_1 = read_trame_2C_3151();
					TreeView1.Nodes[4].Text = "Trame 3151: (Defaut M) " + frame_1;
					TreeView1.Nodes[4].Nodes[1].Text = "Selection Salve 1:   " + Strings.Mid(frame_1, 16, 2);
					TreeView1.Nodes[4].Nodes[2].Text = "Etat defauts permanents des lignes airbags fronteux:    " + Strings.Mid(frame_1, 22, 2);
					TreeView1.Nodes[4].Nodes[3].Text = "Etat defauts permanents des lignes airbags lateral:    " + Strings.Mid(frame_1, 25, 2);
					TreeView1.Nodes[4].Nodes[4].Text = "Etat defauts permanents des lignes prentensioneurs:    " + Strings.Mid(frame_1, 28, 2);
					TreeView1.Nodes[4].Nodes[5].Text = "Etat defauts permanents internes:    " + Strings.Mid(frame_1, 31, 2);
					TreeView1.Nodes[4].Nodes[6].Text = "Etat defauts permanents systeme DPP:    " + Strings.Mid(frame_1, 34, 2);
					TreeView1.Nodes[4].Nodes[7].Text = "Etat defauts permanents configuration:    " + Strings.Mid(frame_1, 37, 2);
					TreeView1.Nodes[4].Nodes[8].Text = "Etat defauts permanents satellites avant:    " + Strings.Mid(frame_1, 40, 2);
					TreeView1.Nodes[4].Nodes[9].Text = "Etat defauts fugitives des lignes airbags fronteux:    " + Strings.Mid(frame_1, 43, 2);
					TreeView1.Nodes[4].Nodes[10].Text = "Etat defauts fugitives des lignes airbags lateral:    " + Strings.Mid(frame_1, 46, 2);
					TreeView1.Nodes[4].Nodes[11].Text = "Etat defauts fugitives des lignes prentensioneurs:    " + Strings.Mid(frame_1, 49, 2);
					TreeView1.Nodes[4].Nodes[12].Text = "Etat defauts fugitives internes:    " + Strings.Mid(frame_1, 52, 2);
					TreeView1.Nodes[4].Nodes[13].Text = "Etat defauts fugitives systeme DPP:    " + Strings.Mid(frame_1, 55, 2);
					TreeView1.Nodes[4].Nodes[14].Text = "Etat defauts fugitives configuration:    " + Strings.Mid(frame_1, 58, 2);
					TreeView1.Nodes[4].Nodes[15].Text = "Etat defauts permanents satellites avant:    " + Strings.Mid(frame_1, 61, 2);

					// Frame 3152 is shown raw only.
					frame_2 = read_trame_2C_3152();
					TreeView1.Nodes[5].Text = "Trame 3152: (Defaut P) " + frame_2;
				}

				// Selection "49" matches "48" except that the status bytes of frame 3151 start at
				// 24 instead of 22.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "49") {
					TextBox4.Text = "10400,N,8,1";
					frame_id = read_trame_id_2C3150();
					TreeView1.Nodes[3].Text = "Trame 3150: (identification) " + frame_id;
					TreeView1.Nodes[3].Nodes[2].Text = "Selection Salve 1:   " + Strings.Mid(frame_id, 18, 5);
					TreeView1.Nodes[3].Nodes[2].Text = "Numero fournisseur:   " + Strings.Mid(frame_id, 24, 2);
					TreeView1.Nodes[3].Nodes[3].Text = "Version electronique:   " + Strings.Mid(frame_id, 27, 1);
					TreeView1.Nodes[3].Nodes[4].Text = "Version electronique:   " + Strings.Mid(frame_id, 27, 2);
					TreeView1.Nodes[3].Nodes[5].Text = "Version electronique:   " + Strings.Mid(frame_id, 28, 1);
					TreeView1.Nodes[3].Nodes[6].Text = "No Renault:   " + Strings.Mid(frame_id, 30, 15);
					TreeView1.Nodes[3].Nodes[7].Text = "Indice No Renault:   " + Strings.Mid(frame_id, 45, 2);
					TreeView1.Nodes[3].Nodes[8].Text = "Configuration du systeme:   " + Strings.Mid(frame_id, 48, 2);
					TreeView1.Nodes[3].Nodes[9].Text = "Type vehicule hote:   " + Strings.Mid(frame_id, 51, 2);
					TreeView1.Nodes[3].Nodes[10].Text = "Your EEPROM:   " + Strings.Mid(frame_id, 54, 2);
					TreeView1.Nodes[3].Nodes[11].Text = "Mois EEPROM:   " + Strings.Mid(frame_id, 57, 2);
					TreeView1.Nodes[3].Nodes[12].Text = "Anneé EEPROM:   " + Strings.Mid(frame_id, 60, 2);

					frame_1 = read_trame_2C_3151();
					TreeView1.Nodes[4].Text = "Trame 3151: (Defaut M) " + frame_1;
					TreeView1.Nodes[4].Nodes[1].Text = "Selection Salve 1:   " + Strings.Mid(frame_1, 16, 2);
					// Each status byte here sits two positions later than in the "48" branch. The
					// last one read is at 63.
					TreeView1.Nodes[4].Nodes[2].Text = "Etat defauts permanents des lignes airbags fronteux:    " + Strings.Mid(frame_1, 24, 2);
					TreeView1.Nodes[4].Nodes[3].Text = "Etat defauts permanents des lignes airbags lateral:    " + Strings.Mid(frame_1, 27, 2);
					TreeView1.Nodes[4].Nodes[4].Text = "Etat defauts permanents des lignes prentensioneurs:    " + Strings.Mid(frame_1, 30, 2);
					TreeView1.Nodes[4].Nodes[5].Text = "Etat defauts permanents internes:    " + Strings.Mid(frame_1, 33, 2);
					TreeView1.Nodes[4].Nodes[6].Text = "Etat defauts permanents systeme DPP:    " + Strings.Mid(frame_1, 36, 2);
					TreeView1.Nodes[4].Nodes[7].Text = "Etat defauts permanents configuration:    " + Strings.Mid(frame_1, 39, 2);
					TreeView1.Nodes[4].Nodes[8].Text = "Etat defauts permanents satellites avant:    " + Strings.Mid(frame_1, 42, 2);
					TreeView1.Nodes[4].Nodes[9].Text = "Etat defauts fugitives des lignes airbags fronteux:    " + Strings.Mid(frame_1, 45, 2);
					TreeView1.Nodes[4].Nodes[10].Text = "Etat defauts fugitives des lignes airbags lateral:    " + Strings.Mid(frame_1, 48, 2);
					TreeView1.Nodes[4].Nodes[11].Text = "Etat defauts fugitives des lignes prentensioneurs:    " + Strings.Mid(frame_1, 51, 2);
					TreeView1.Nodes[4].Nodes[12].Text = "Etat defauts fugitives internes:    " + Strings.Mid(frame_1, 54, 2);
					TreeView1.Nodes[4].Nodes[13].Text = "Etat defauts fugitives systeme DPP:    " + Strings.Mid(frame_1, 57, 2);
					TreeView1.Nodes[4].Nodes[14].Text = "Etat defauts fugitives configuration:    " + Strings.Mid(frame_1, 60, 2);
					TreeView1.Nodes[4].Nodes[15].Text = "Etat defauts permanents satellites avant:    " + Strings.Mid(frame_1, 63, 2);

					frame_2 = read_trame_2C_3152();
					TreeView1.Nodes[5].Text = "Trame 3152: (Defaut P) " + frame_2;
				}

				// Selection "53" decodes the identification frame with no length guard. Its fields
				// are Mid text with widths of 2, 8 or 15 characters.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "53") {
					TextBox4.Text = "10400,N,8,1";
					frame_id = read_trame_id_0151();
					TreeView1.Nodes[3].Text = "Trame 51: (identification) " + frame_id;
					TreeView1.Nodes[3].Nodes[0].Text = "Identification Calculateur:  " + Strings.Mid(frame_id, 18, 2);
					TreeView1.Nodes[3].Nodes[1].Text = "Identification Fourniseur:  " + Strings.Mid(frame_id, 21, 2);
					TreeView1.Nodes[3].Nodes[2].Text = "Identification SAV:  " + Strings.Mid(frame_id, 24, 2);
					// Fifteen characters from 27 cover five bytes with separators, and the next
					// field starts at 42.
					TreeView1.Nodes[3].Nodes[3].Text = "Identification MPR:  " + Strings.Mid(frame_id, 27, 15);
					TreeView1.Nodes[3].Nodes[4].Text = "Indice MPR:  " + Strings.Mid(frame_id, 42, 2);
					TreeView1.Nodes[3].Nodes[5].Text = "Identification du logiciel:  " + Strings.Mid(frame_id, 45, 8);
					TreeView1.Nodes[3].Nodes[6].Text = "Reference Bosch:  " + Strings.Mid(frame_id, 54, 15);
					TreeView1.Nodes[3].Nodes[7].Text = "Your fabrication:  " + Strings.Mid(frame_id, 69, 2);
					TreeView1.Nodes[3].Nodes[8].Text = "Mois fabrication:  " + Strings.Mid(frame_id, 72, 2);
					TreeView1.Nodes[3].Nodes[9].Text = "Anneé fabrication:  " + Strings.Mid(frame_id, 75, 2);
					TreeView1.Nodes[3].Nodes[10].Text = "Your sav:  " + Strings.Mid(frame_id, 78, 2);
					TreeView1.Nodes[3].Nodes[11].Text = "Mois sav:  " + Strings.Mid(frame_id, 81, 2);
					TreeView1.Nodes[3].Nodes[12].Text = "Anneé sav:  " + Strings.Mid(frame_id, 84, 2);
					TreeView1.Nodes[3].Nodes[13].Text = "Nclient:  " + Strings.Mid(frame_id, 87, 2);
					TreeView1.Nodes[3].Nodes[14].Text = "Signature programme:  " + Strings.Mid(frame_id, 90, 2);

					// The two further frames are shown raw only, in nodes 4 and 5.
					frame_1 = read_trame_01_58();
					TreeView1.Nodes[4].Text = "Trame 58:  " + frame_1;
					frame_2 = read_trame_01_71();
					TreeView1.Nodes[5].Text = "Trame 58:  " + frame_2;
				}

				// Selection "63" reads only the identification frame and shows it raw. Every other
				// node gets a fixed label, so the tree must have at least 20 root nodes.
				if (My.MyProject.Forms.Form2.ComboBox1.Text == "63") {
					TextBox4.Text = "10400,N,8,1";
					frame_id = read_trame_id();
					TreeView1.Nodes[3].Text = "Trame 2180: " + frame_id;
					TreeView1.Nodes[3].Nodes[0].Text = "ECU:";
					TreeView1.Nodes[3].Nodes[1].Text = "Supplier:";
					TreeView1.Nodes[3].Nodes[2].Text = "Hardware:";
					TreeView1.Nodes[3].Nodes[3].Text = "Program:";
					TreeView1.Nodes[3].Nodes[4].Text = "Calibration sys:";
					TreeView1.Nodes[3].Nodes[5].Text = "Calibration:";
					TreeView1.Nodes[3].Nodes[6].Text = "Calibration nr:";
					TreeView1.Nodes[3].Nodes[7].Text = "BVA group:";

					// Node 4 and its three children get fixed labels. No frame is read for them.
					TreeView1.Nodes[4].Text = "Trame 2190:";
					TreeView1.Nodes[4].Nodes[0].Text = "YEAR:";
					TreeView1.Nodes[4].Nodes[1].Text = "MONTH:";
					TreeView1.Nodes[4].Nodes[2].Text = "DAY:";

					// Root nodes 5 to 19 get fixed titles, one for each code from 21A1 to 21AF.
					TreeView1.Nodes[5].Text = "Trame 21A1:";
					TreeView1.Nodes[6].Text = "Trame 21A2:";
					TreeView1.Nodes[7].Text = "Trame 21A3:";
					TreeView1.Nodes[8].Text = "Trame 21A4:";
					TreeView1.Nodes[9].Text = "Trame 21A5:";
					TreeView1.Nodes[10].Text = "Trame 21A6:";
					TreeView1.Nodes[11].Text = "Trame 21A7:";
					TreeView1.Nodes[12].Text = "Trame 21A8:";
					TreeView1.Nodes[13].Text = "Trame 21A9:";
					TreeView1.Nodes[14].Text = "Trame 21AA:";
					TreeView1.Nodes[15].Text = "Trame 21AB:";
					TreeView1.Nodes[16].Text = "Trame 21AC:";
					TreeView1.Nodes[17].Text = "Trame 21AD:";
					TreeView1.Nodes[18].Text = "Trame 21AE:";
					TreeView1.Nodes[19].Text = "Trame 21AF:";

					}

				}
		}

    }
}
