using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft;
using System.Windows.Forms;


namespace XR25_PC1_165
{
	public partial class Form2 : System.Windows.Forms.Form
	{
		#region Varialbe Declaration

		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUBoschDieselToolStripMenuItem1 {
			get { return _EngineECUBoschDieselToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUBoschDieselToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUBoschDieselToolStripMenuItem2 {
			get { return _EngineECUBoschDieselToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUBoschDieselToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem MasterToolStripMenuItem {
			get { return _MasterToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _MasterToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ABSTevesToolStripMenuItem4 {
			get { return _ABSTevesToolStripMenuItem4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ABSTevesToolStripMenuItem4 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ABSTevesToolStripMenuItem5 {
			get { return _ABSTevesToolStripMenuItem5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ABSTevesToolStripMenuItem5 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUBoschDieselToolStripMenuItem3 {
			get { return _EngineECUBoschDieselToolStripMenuItem3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUBoschDieselToolStripMenuItem3 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem SeatsToolStripMenuItem5 {
			get { return _SeatsToolStripMenuItem5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _SeatsToolStripMenuItem5 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ABSBosch4x4ToolStripMenuItem2 {
			get { return _ABSBosch4x4ToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ABSBosch4x4ToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem InfraredKeyToolStripMenuItem2 {
			get { return _InfraredKeyToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _InfraredKeyToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem InfraredKeyToolStripMenuItem3 {
			get { return _InfraredKeyToolStripMenuItem3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _InfraredKeyToolStripMenuItem3 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem InfraredKeyToolStripMenuItem1 {
			get { return _InfraredKeyToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _InfraredKeyToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem InfraredKeyToolStripMenuItem5 {
			get { return _InfraredKeyToolStripMenuItem5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _InfraredKeyToolStripMenuItem5 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem InfraredKeyToolStripMenuItem7 {
			get { return _InfraredKeyToolStripMenuItem7; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _InfraredKeyToolStripMenuItem7 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ABSBendixToolStripMenuItem1 {
			get { return _ABSBendixToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ABSBendixToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ABSBendixToolStripMenuItem {
			get { return _ABSBendixToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ABSBendixToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ABSBendixToolStripMenuItem2 {
			get { return _ABSBendixToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ABSBendixToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem AutomatedClutchToolStripMenuItem1 {
			get { return _AutomatedClutchToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _AutomatedClutchToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem Language {
			get { return _Language; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Language = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem FrToolStripMenuItem {
			get { return _FrToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _FrToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem GbToolStripMenuItem {
			get { return _GbToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _GbToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem GermanToolStripMenuItem {
			get { return _GermanToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _GermanToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ItalianToolStripMenuItem {
			get { return _ItalianToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ItalianToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem SpanishToolStripMenuItem {
			get { return _SpanishToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _SpanishToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUFenixToolStripMenuItem3 {
			get { return _EngineECUFenixToolStripMenuItem3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUFenixToolStripMenuItem3 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem AirconToolStripMenuItem5 {
			get { return _AirconToolStripMenuItem5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _AirconToolStripMenuItem5 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem SteeringToolStripMenuItem3 {
			get { return _SteeringToolStripMenuItem3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _SteeringToolStripMenuItem3 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem TalkingModuleToolStripMenuItem1 {
			get { return _TalkingModuleToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TalkingModuleToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem RadioTelephoneToolStripMenuItem2 {
			get { return _RadioTelephoneToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _RadioTelephoneToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUBiturboToolStripMenuItem {
			get { return _EngineECUBiturboToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUBiturboToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUToolStripMenuItem2 {
			get { return _EngineECUToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ToolStripMenuItem17 {
			get { return _ToolStripMenuItem17; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ToolStripMenuItem17 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUBoschMotronicToolStripMenuItem1 {
			get { return _EngineECUBoschMotronicToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUBoschMotronicToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem HeadlightToolStripMenuItem1 {
			get { return _HeadlightToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _HeadlightToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUFenix5ToolStripMenuItem {
			get { return _EngineECUFenix5ToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUFenix5ToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUBoschToolStripMenuItem2 {
			get { return _EngineECUBoschToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUBoschToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem AirconditioningToolStripMenuItem1 {
			get { return _AirconditioningToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _AirconditioningToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ABSTevesToolStripMenuItem2 {
			get { return _ABSTevesToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ABSTevesToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem InfraredKeyToolStripMenuItem4 {
			get { return _InfraredKeyToolStripMenuItem4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _InfraredKeyToolStripMenuItem4 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECULucasDieselToolStripMenuItem5 {
			get { return _EngineECULucasDieselToolStripMenuItem5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECULucasDieselToolStripMenuItem5 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem UbicToolStripMenuItem {
			get { return _UbicToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _UbicToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem AirbagToolStripMenuItem4 {
			get { return _AirbagToolStripMenuItem4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _AirbagToolStripMenuItem4 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ABSToolStripMenuItem3 {
			get { return _ABSToolStripMenuItem3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ABSToolStripMenuItem3 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ImmobiliserToolStripMenuItem4 {
			get { return _ImmobiliserToolStripMenuItem4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ImmobiliserToolStripMenuItem4 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem SpeedControllerToolStripMenuItem5 {
			get { return _SpeedControllerToolStripMenuItem5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _SpeedControllerToolStripMenuItem5 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem CabrioControlToolStripMenuItem {
			get { return _CabrioControlToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _CabrioControlToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem AirconToolStripMenuItem9 {
			get { return _AirconToolStripMenuItem9; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _AirconToolStripMenuItem9 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUSiemensToolStripMenuItem1 {
			get { return _EngineECUSiemensToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUSiemensToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem SeatsToolStripMenuItem3 {
			get { return _SeatsToolStripMenuItem3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _SeatsToolStripMenuItem3 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem AirconToolStripMenuItem4 {
			get { return _AirconToolStripMenuItem4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _AirconToolStripMenuItem4 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem SuspensionToolStripMenuItem1 {
			get { return _SuspensionToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _SuspensionToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem SteeringToolStripMenuItem2 {
			get { return _SteeringToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _SteeringToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUToolStripMenuItem1 {
			get { return _EngineECUToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ABSTevesToolStripMenuItem1 {
			get { return _ABSTevesToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ABSTevesToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem InstrumentPanelToolStripMenuItem2 {
			get { return _InstrumentPanelToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _InstrumentPanelToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUSagemDieselToolStripMenuItem {
			get { return _EngineECUSagemDieselToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUSagemDieselToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem InfraredKeyToolStripMenuItem {
			get { return _InfraredKeyToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _InfraredKeyToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECULucasDieselToolStripMenuItem2 {
			get { return _EngineECULucasDieselToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECULucasDieselToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUBoschMotronicToolStripMenuItem {
			get { return _EngineECUBoschMotronicToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUBoschMotronicToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUFenixToolStripMenuItem4 {
			get { return _EngineECUFenixToolStripMenuItem4; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUFenixToolStripMenuItem4 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUACDelcoToolStripMenuItem1 {
			get { return _EngineECUACDelcoToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUACDelcoToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUMagnetiMarelliToolStripMenuItem2 {
			get { return _EngineECUMagnetiMarelliToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUMagnetiMarelliToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem BVAMToolStripMenuItem2 {
			get { return _BVAMToolStripMenuItem2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _BVAMToolStripMenuItem2 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUSagemSafirToolStripMenuItem1 {
			get { return _EngineECUSagemSafirToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUSagemSafirToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUFenixToolStripMenuItem5 {
			get { return _EngineECUFenixToolStripMenuItem5; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUFenixToolStripMenuItem5 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem InfraredKeyToolStripMenuItem6 {
			get { return _InfraredKeyToolStripMenuItem6; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _InfraredKeyToolStripMenuItem6 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ElectricVehicleToolStripMenuItem {
			get { return _ElectricVehicleToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ElectricVehicleToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem ElectricVehicleToolStripMenuItem1 {
			get { return _ElectricVehicleToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _ElectricVehicleToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECULucasDieselToolStripMenuItem1 {
			get { return _EngineECULucasDieselToolStripMenuItem1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECULucasDieselToolStripMenuItem1 = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EngineECUBoschDieselToolStripMenuItem {
			get { return _EngineECUBoschDieselToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EngineECUBoschDieselToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem EDC16BoschToolStripMenuItem {
			get { return _EDC16BoschToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _EDC16BoschToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem S3000SagemToolStripMenuItem {
			get { return _S3000SagemToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _S3000SagemToolStripMenuItem = value; }
		}
		internal virtual System.Windows.Forms.ToolStripMenuItem SID301SiemensToolStripMenuItem {
			get { return _SID301SiemensToolStripMenuItem; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _SID301SiemensToolStripMenuItem = value; }
		}

        #endregion
        #region User Code

        public string HexToBin(string HexNum) {
    string BinNum = "";
    int i = 0;
    long DecNum = checked((long)Math.Round(Microsoft.VisualBasic.Conversion.Val("&h" + HexNum)));
    do {
        if ((DecNum & checked((long)Math.Round(Math.Pow(2, i)))) != 0) {
            BinNum = "1" + BinNum;
        }
        else {
            BinNum = "0" + BinNum;
        }
        i += 1;
    } while (!(i == 8));
    return BinNum;
}
        public string RetrieveCode() {
            string ReadCode = TextBox2.Text;
            TextBox2.Text = ReadCode;
            return ReadCode;
        }
        public string RetrieveCode_OBD() {
            string ReadCode = "--";
            return ReadCode;
        }

        #endregion
    }
}
