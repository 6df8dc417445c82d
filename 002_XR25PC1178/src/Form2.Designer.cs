using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace XR25_PC1_178
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class Form2 : System.Windows.Forms.Form
	{

		internal virtual ToolStripMenuItem WindowToolStripMenuItem2
		{
			get
			{
				return _WindowToolStripMenuItem2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_WindowToolStripMenuItem2 = value;
			}
		}

		internal virtual ToolStripMenuItem FenixConnectionToolStripMenuItem1
		{
			get
			{
				return _FenixConnectionToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FenixConnectionToolStripMenuItem1 = value;
			}
		}

		internal virtual ToolStripMenuItem OBDConnectionToolStripMenuItem2
		{
			get
			{
				return _OBDConnectionToolStripMenuItem2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_OBDConnectionToolStripMenuItem2 = value;
			}
		}

		internal virtual ToolStripMenuItem LogFileToolStripMenuItem
		{
			get
			{
				return _LogFileToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_LogFileToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem DialsToolStripMenuItem
		{
			get
			{
				return _DialsToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_DialsToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem ScanToolStripMenuItem
		{
			get
			{
				return _ScanToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ScanToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem OBDScanToolStripMenuItem
		{
			get
			{
				return _OBDScanToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_OBDScanToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem FenixScanToolStripMenuItem
		{
			get
			{
				return _FenixScanToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_FenixScanToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem HelpToolStripMenuItem2
		{
			get
			{
				return _HelpToolStripMenuItem2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_HelpToolStripMenuItem2 = value;
			}
		}

		internal virtual ToolStripMenuItem CarsToolStripMenuItem
		{
			get
			{
				return _CarsToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_CarsToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem R5ToolStripMenuItem
		{
			get
			{
				return _R5ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_R5ToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem R19ToolStripMenuItem
		{
			get
			{
				return _R19ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_R19ToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem R21ToolStripMenuItem3
		{
			get
			{
				return _R21ToolStripMenuItem3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_R21ToolStripMenuItem3 = value;
			}
		}

		internal virtual ToolStripMenuItem R25ToolStripMenuItem3
		{
			get
			{
				return _R25ToolStripMenuItem3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_R25ToolStripMenuItem3 = value;
			}
		}

		internal virtual ToolStripMenuItem Clio1ToolStripMenuItem
		{
			get
			{
				return _Clio1ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Clio1ToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem Laguna1ToolStripMenuItem3
		{
			get
			{
				return _Laguna1ToolStripMenuItem3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Laguna1ToolStripMenuItem3 = value;
			}
		}

		internal virtual ToolStripMenuItem Safrane1ToolStripMenuItem
		{
			get
			{
				return _Safrane1ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = Safrane1ToolStripMenuItem_Click;
				if (_Safrane1ToolStripMenuItem != null)
				{
					_Safrane1ToolStripMenuItem.Click -= val;
				}
				_Safrane1ToolStripMenuItem = value;
				if (_Safrane1ToolStripMenuItem != null)
				{
					_Safrane1ToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem EspaceToolStripMenuItem
		{
			get
			{
				return _EspaceToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_EspaceToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem EngineFenix202230ToolStripMenuItem
		{
			get
			{
				return _EngineFenix202230ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = EngineFenix202230ToolStripMenuItem_Click;
				if (_EngineFenix202230ToolStripMenuItem != null)
				{
					_EngineFenix202230ToolStripMenuItem.Click -= val;
				}
				_EngineFenix202230ToolStripMenuItem = value;
				if (_EngineFenix202230ToolStripMenuItem != null)
				{
					_EngineFenix202230ToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem AirconToolStripMenuItem3
		{
			get
			{
				return _AirconToolStripMenuItem3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = AirconToolStripMenuItem3_Click;
				if (_AirconToolStripMenuItem3 != null)
				{
					_AirconToolStripMenuItem3.Click -= val;
				}
				_AirconToolStripMenuItem3 = value;
				if (_AirconToolStripMenuItem3 != null)
				{
					_AirconToolStripMenuItem3.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem Megane1ToolStripMenuItem3
		{
			get
			{
				return _Megane1ToolStripMenuItem3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Megane1ToolStripMenuItem3 = value;
			}
		}

		internal virtual ToolStripMenuItem EngineFenixToolStripMenuItem
		{
			get
			{
				return _EngineFenixToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = EngineFenixToolStripMenuItem_Click;
				if (_EngineFenixToolStripMenuItem != null)
				{
					_EngineFenixToolStripMenuItem.Click -= val;
				}
				_EngineFenixToolStripMenuItem = value;
				if (_EngineFenixToolStripMenuItem != null)
				{
					_EngineFenixToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem EngineFenixToolStripMenuItem1
		{
			get
			{
				return _EngineFenixToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = EngineFenixToolStripMenuItem1_Click;
				if (_EngineFenixToolStripMenuItem1 != null)
				{
					_EngineFenixToolStripMenuItem1.Click -= val;
				}
				_EngineFenixToolStripMenuItem1 = value;
				if (_EngineFenixToolStripMenuItem1 != null)
				{
					_EngineFenixToolStripMenuItem1.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem EngineFenixToolStripMenuItem2
		{
			get
			{
				return _EngineFenixToolStripMenuItem2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = EngineFenixToolStripMenuItem2_Click;
				if (_EngineFenixToolStripMenuItem2 != null)
				{
					_EngineFenixToolStripMenuItem2.Click -= val;
				}
				_EngineFenixToolStripMenuItem2 = value;
				if (_EngineFenixToolStripMenuItem2 != null)
				{
					_EngineFenixToolStripMenuItem2.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem SeatsToolStripMenuItem2
		{
			get
			{
				return _SeatsToolStripMenuItem2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = SeatsToolStripMenuItem2_Click;
				if (_SeatsToolStripMenuItem2 != null)
				{
					_SeatsToolStripMenuItem2.Click -= val;
				}
				_SeatsToolStripMenuItem2 = value;
				if (_SeatsToolStripMenuItem2 != null)
				{
					_SeatsToolStripMenuItem2.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem SeatsToolStripMenuItem1
		{
			get
			{
				return _SeatsToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = SeatsToolStripMenuItem1_Click;
				if (_SeatsToolStripMenuItem1 != null)
				{
					_SeatsToolStripMenuItem1.Click -= val;
				}
				_SeatsToolStripMenuItem1 = value;
				if (_SeatsToolStripMenuItem1 != null)
				{
					_SeatsToolStripMenuItem1.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem EngineECUFenixToolStripMenuItem2
		{
			get
			{
				return _EngineECUFenixToolStripMenuItem2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = EngineECUFenixToolStripMenuItem2_Click;
				if (_EngineECUFenixToolStripMenuItem2 != null)
				{
					_EngineECUFenixToolStripMenuItem2.Click -= val;
				}
				_EngineECUFenixToolStripMenuItem2 = value;
				if (_EngineECUFenixToolStripMenuItem2 != null)
				{
					_EngineECUFenixToolStripMenuItem2.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem Twingo1ToolStripMenuItem
		{
			get
			{
				return _Twingo1ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Twingo1ToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem EngineECUMagnetiMarelliToolStripMenuItem
		{
			get
			{
				return _EngineECUMagnetiMarelliToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = EngineECUMagnetiMarelliToolStripMenuItem_Click;
				if (_EngineECUMagnetiMarelliToolStripMenuItem != null)
				{
					_EngineECUMagnetiMarelliToolStripMenuItem.Click -= val;
				}
				_EngineECUMagnetiMarelliToolStripMenuItem = value;
				if (_EngineECUMagnetiMarelliToolStripMenuItem != null)
				{
					_EngineECUMagnetiMarelliToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem AirconToolStripMenuItem7
		{
			get
			{
				return _AirconToolStripMenuItem7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = AirconToolStripMenuItem7_Click;
				if (_AirconToolStripMenuItem7 != null)
				{
					_AirconToolStripMenuItem7.Click -= val;
				}
				_AirconToolStripMenuItem7 = value;
				if (_AirconToolStripMenuItem7 != null)
				{
					_AirconToolStripMenuItem7.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem ABSBosch4x3ToolStripMenuItem
		{
			get
			{
				return _ABSBosch4x3ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = ABSBosch4x3ToolStripMenuItem_Click;
				if (_ABSBosch4x3ToolStripMenuItem != null)
				{
					_ABSBosch4x3ToolStripMenuItem.Click -= val;
				}
				_ABSBosch4x3ToolStripMenuItem = value;
				if (_ABSBosch4x3ToolStripMenuItem != null)
				{
					_ABSBosch4x3ToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem ABSBosch4x4ToolStripMenuItem1
		{
			get
			{
				return _ABSBosch4x4ToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = ABSBosch4x4ToolStripMenuItem1_Click;
				if (_ABSBosch4x4ToolStripMenuItem1 != null)
				{
					_ABSBosch4x4ToolStripMenuItem1.Click -= val;
				}
				_ABSBosch4x4ToolStripMenuItem1 = value;
				if (_ABSBosch4x4ToolStripMenuItem1 != null)
				{
					_ABSBosch4x4ToolStripMenuItem1.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem ShockAbsorberToolStripMenuItem
		{
			get
			{
				return _ShockAbsorberToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = ShockAbsorberToolStripMenuItem_Click;
				if (_ShockAbsorberToolStripMenuItem != null)
				{
					_ShockAbsorberToolStripMenuItem.Click -= val;
				}
				_ShockAbsorberToolStripMenuItem = value;
				if (_ShockAbsorberToolStripMenuItem != null)
				{
					_ShockAbsorberToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem SteeringToolStripMenuItem1
		{
			get
			{
				return _SteeringToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = SteeringToolStripMenuItem1_Click;
				if (_SteeringToolStripMenuItem1 != null)
				{
					_SteeringToolStripMenuItem1.Click -= val;
				}
				_SteeringToolStripMenuItem1 = value;
				if (_SteeringToolStripMenuItem1 != null)
				{
					_SteeringToolStripMenuItem1.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem ABS4x2BoschToolStripMenuItem
		{
			get
			{
				return _ABS4x2BoschToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = ABS4x2BoschToolStripMenuItem_Click;
				if (_ABS4x2BoschToolStripMenuItem != null)
				{
					_ABS4x2BoschToolStripMenuItem.Click -= val;
				}
				_ABS4x2BoschToolStripMenuItem = value;
				if (_ABS4x2BoschToolStripMenuItem != null)
				{
					_ABS4x2BoschToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem ABS4x4BoschToolStripMenuItem
		{
			get
			{
				return _ABS4x4BoschToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = ABS4x4BoschToolStripMenuItem_Click;
				if (_ABS4x4BoschToolStripMenuItem != null)
				{
					_ABS4x4BoschToolStripMenuItem.Click -= val;
				}
				_ABS4x4BoschToolStripMenuItem = value;
				if (_ABS4x4BoschToolStripMenuItem != null)
				{
					_ABS4x4BoschToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem Clio2ToolStripMenuItem
		{
			get
			{
				return _Clio2ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Clio2ToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem Megane2ToolStripMenuItem
		{
			get
			{
				return _Megane2ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Megane2ToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem Laguna2ToolStripMenuItem
		{
			get
			{
				return _Laguna2ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Laguna2ToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem EngineECUSiriusToolStripMenuItem1
		{
			get
			{
				return _EngineECUSiriusToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = EngineECUSiriusToolStripMenuItem1_Click;
				if (_EngineECUSiriusToolStripMenuItem1 != null)
				{
					_EngineECUSiriusToolStripMenuItem1.Click -= val;
				}
				_EngineECUSiriusToolStripMenuItem1 = value;
				if (_EngineECUSiriusToolStripMenuItem1 != null)
				{
					_EngineECUSiriusToolStripMenuItem1.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem EngineECUSiriusToolStripMenuItem2
		{
			get
			{
				return _EngineECUSiriusToolStripMenuItem2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = EngineECUSiriusToolStripMenuItem2_Click;
				if (_EngineECUSiriusToolStripMenuItem2 != null)
				{
					_EngineECUSiriusToolStripMenuItem2.Click -= val;
				}
				_EngineECUSiriusToolStripMenuItem2 = value;
				if (_EngineECUSiriusToolStripMenuItem2 != null)
				{
					_EngineECUSiriusToolStripMenuItem2.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem EngineECUSiriusToolStripMenuItem3
		{
			get
			{
				return _EngineECUSiriusToolStripMenuItem3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = EngineECUSiriusToolStripMenuItem3_Click;
				if (_EngineECUSiriusToolStripMenuItem3 != null)
				{
					_EngineECUSiriusToolStripMenuItem3.Click -= val;
				}
				_EngineECUSiriusToolStripMenuItem3 = value;
				if (_EngineECUSiriusToolStripMenuItem3 != null)
				{
					_EngineECUSiriusToolStripMenuItem3.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem Espace2ToolStripMenuItem1
		{
			get
			{
				return _Espace2ToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Espace2ToolStripMenuItem1 = value;
			}
		}

		internal virtual ToolStripMenuItem AboutXR25PCToolStripMenuItem1
		{
			get
			{
				return _AboutXR25PCToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_AboutXR25PCToolStripMenuItem1 = value;
			}
		}

		internal virtual ToolStripMenuItem ReadmeToolStripMenuItem1
		{
			get
			{
				return _ReadmeToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ReadmeToolStripMenuItem1 = value;
			}
		}

		internal virtual ToolStripMenuItem ManualToolStripMenuItem
		{
			get
			{
				return _ManualToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ManualToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem VersionsToolStripMenuItem1
		{
			get
			{
				return _VersionsToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_VersionsToolStripMenuItem1 = value;
			}
		}

		internal virtual ToolStripMenuItem RegisteringKeyToolStripMenuItem
		{
			get
			{
				return _RegisteringKeyToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_RegisteringKeyToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem OpenToolStripMenuItem
		{
			get
			{
				return _OpenToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = OpenToolStripMenuItem_Click;
				if (_OpenToolStripMenuItem != null)
				{
					_OpenToolStripMenuItem.Click -= val;
				}
				_OpenToolStripMenuItem = value;
				if (_OpenToolStripMenuItem != null)
				{
					_OpenToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem AutomatedClutchToolStripMenuItem
		{
			get
			{
				return _AutomatedClutchToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = AutomatedClutchToolStripMenuItem_Click;
				if (_AutomatedClutchToolStripMenuItem != null)
				{
					_AutomatedClutchToolStripMenuItem.Click -= val;
				}
				_AutomatedClutchToolStripMenuItem = value;
				if (_AutomatedClutchToolStripMenuItem != null)
				{
					_AutomatedClutchToolStripMenuItem.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem Connect12PinFTDIInterfaceToolStripMenuItem
		{
			get
			{
				return _Connect12PinFTDIInterfaceToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Connect12PinFTDIInterfaceToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem ConnectVAGCOMInterfaceToolStripMenuItem
		{
			get
			{
				return _ConnectVAGCOMInterfaceToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ConnectVAGCOMInterfaceToolStripMenuItem = value;
			}
		}

		internal virtual ToolStripMenuItem SpeedControllerToolStripMenuItem3
		{
			get
			{
				return _SpeedControllerToolStripMenuItem3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = SpeedControllerToolStripMenuItem3_Click;
				if (_SpeedControllerToolStripMenuItem3 != null)
				{
					_SpeedControllerToolStripMenuItem3.Click -= val;
				}
				_SpeedControllerToolStripMenuItem3 = value;
				if (_SpeedControllerToolStripMenuItem3 != null)
				{
					_SpeedControllerToolStripMenuItem3.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem SpeedControllerToolStripMenuItem2
		{
			get
			{
				return _SpeedControllerToolStripMenuItem2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = SpeedControllerToolStripMenuItem2_Click;
				if (_SpeedControllerToolStripMenuItem2 != null)
				{
					_SpeedControllerToolStripMenuItem2.Click -= val;
				}
				_SpeedControllerToolStripMenuItem2 = value;
				if (_SpeedControllerToolStripMenuItem2 != null)
				{
					_SpeedControllerToolStripMenuItem2.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem BVAMBMJToolStripMenuItem1
		{
			get
			{
				return _BVAMBMJToolStripMenuItem1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = BVAMBMJToolStripMenuItem1_Click;
				if (_BVAMBMJToolStripMenuItem1 != null)
				{
					_BVAMBMJToolStripMenuItem1.Click -= val;
				}
				_BVAMBMJToolStripMenuItem1 = value;
				if (_BVAMBMJToolStripMenuItem1 != null)
				{
					_BVAMBMJToolStripMenuItem1.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem BVAMBMJToolStripMenuItem2
		{
			get
			{
				return _BVAMBMJToolStripMenuItem2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = BVAMBMJToolStripMenuItem2_Click;
				if (_BVAMBMJToolStripMenuItem2 != null)
				{
					_BVAMBMJToolStripMenuItem2.Click -= val;
				}
				_BVAMBMJToolStripMenuItem2 = value;
				if (_BVAMBMJToolStripMenuItem2 != null)
				{
					_BVAMBMJToolStripMenuItem2.Click += val;
				}
			}
		}

		internal virtual ToolStripMenuItem R9ToolStripMenuItem
		{
			get
			{
				return _R9ToolStripMenuItem;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_R9ToolStripMenuItem = value;
			}
		}
	}

}
