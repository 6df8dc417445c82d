using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace XR25_PC1_209
{
    public partial class Form2 : Form
    {
        internal virtual ToolStripMenuItem EngineECUDieselToolStripMenuItem1
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineECUDieselToolStripMenuItem1;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineECUDieselToolStripMenuItem1 != null)
                {
                    _EngineECUDieselToolStripMenuItem1.Click -= EngineECUDieselToolStripMenuItem1_Click;
                }

                _EngineECUDieselToolStripMenuItem1 = value;
                if (_EngineECUDieselToolStripMenuItem1 != null)
                {
                    _EngineECUDieselToolStripMenuItem1.Click += EngineECUDieselToolStripMenuItem1_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem AirconToolStripMenuItem2
        {
            [DebuggerNonUserCode()]
            get
            {
                return _AirconToolStripMenuItem2;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_AirconToolStripMenuItem2 != null)
                {
                    _AirconToolStripMenuItem2.Click -= AirconToolStripMenuItem2_Click;
                }

                _AirconToolStripMenuItem2 = value;
                if (_AirconToolStripMenuItem2 != null)
                {
                    _AirconToolStripMenuItem2.Click += AirconToolStripMenuItem2_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem BVALMOToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _BVALMOToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_BVALMOToolStripMenuItem != null)
                {
                    _BVALMOToolStripMenuItem.Click -= BVALMOToolStripMenuItem_Click;
                }

                _BVALMOToolStripMenuItem = value;
                if (_BVALMOToolStripMenuItem != null)
                {
                    _BVALMOToolStripMenuItem.Click += BVALMOToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem BVADPOToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _BVADPOToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_BVADPOToolStripMenuItem != null)
                {
                    _BVADPOToolStripMenuItem.Click -= BVADPOToolStripMenuItem_Click;
                }

                _BVADPOToolStripMenuItem = value;
                if (_BVADPOToolStripMenuItem != null)
                {
                    _BVADPOToolStripMenuItem.Click += BVADPOToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem WindowToolStripMenuItem2
        {
            [DebuggerNonUserCode()]
            get
            {
                return _WindowToolStripMenuItem2;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _WindowToolStripMenuItem2 = value;
            }
        }
        internal virtual ToolStripMenuItem FenixConnectionToolStripMenuItem1
        {
            [DebuggerNonUserCode()]
            get
            {
                return _FenixConnectionToolStripMenuItem1;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FenixConnectionToolStripMenuItem1 = value;
            }
        }
        internal virtual ToolStripMenuItem OBDConnectionToolStripMenuItem2
        {
            [DebuggerNonUserCode()]
            get
            {
                return _OBDConnectionToolStripMenuItem2;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _OBDConnectionToolStripMenuItem2 = value;
            }
        }
        internal virtual ToolStripMenuItem LogFileToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _LogFileToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _LogFileToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem DialsToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _DialsToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _DialsToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem ScanToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _ScanToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ScanToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem OBDScanToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _OBDScanToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _OBDScanToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem FenixScanToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _FenixScanToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FenixScanToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem HelpToolStripMenuItem2
        {
            [DebuggerNonUserCode()]
            get
            {
                return _HelpToolStripMenuItem2;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _HelpToolStripMenuItem2 = value;
            }
        }
        internal virtual ToolStripMenuItem CarsToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _CarsToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _CarsToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem R5ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _R5ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _R5ToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem R19ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _R19ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _R19ToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem R21ToolStripMenuItem3
        {
            [DebuggerNonUserCode()]
            get
            {
                return _R21ToolStripMenuItem3;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _R21ToolStripMenuItem3 = value;
            }
        }
        internal virtual ToolStripMenuItem R25ToolStripMenuItem3
        {
            [DebuggerNonUserCode()]
            get
            {
                return _R25ToolStripMenuItem3;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _R25ToolStripMenuItem3 = value;
            }
        }
        internal virtual ToolStripMenuItem Clio1ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Clio1ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Clio1ToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem Laguna1ToolStripMenuItem3
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Laguna1ToolStripMenuItem3;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Laguna1ToolStripMenuItem3 = value;
            }
        }
        internal virtual ToolStripMenuItem Safrane1ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Safrane1ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_Safrane1ToolStripMenuItem != null)
                {
                    _Safrane1ToolStripMenuItem.Click -= Safrane1ToolStripMenuItem_Click;
                }

                _Safrane1ToolStripMenuItem = value;
                if (_Safrane1ToolStripMenuItem != null)
                {
                    _Safrane1ToolStripMenuItem.Click += Safrane1ToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem EspaceToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EspaceToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _EspaceToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem EngineFenix202230ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineFenix202230ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineFenix202230ToolStripMenuItem != null)
                {
                    _EngineFenix202230ToolStripMenuItem.Click -= EngineFenix202230ToolStripMenuItem_Click;
                }

                _EngineFenix202230ToolStripMenuItem = value;
                if (_EngineFenix202230ToolStripMenuItem != null)
                {
                    _EngineFenix202230ToolStripMenuItem.Click += EngineFenix202230ToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem AirconToolStripMenuItem3
        {
            [DebuggerNonUserCode()]
            get
            {
                return _AirconToolStripMenuItem3;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_AirconToolStripMenuItem3 != null)
                {
                    _AirconToolStripMenuItem3.Click -= AirconToolStripMenuItem3_Click;
                }

                _AirconToolStripMenuItem3 = value;
                if (_AirconToolStripMenuItem3 != null)
                {
                    _AirconToolStripMenuItem3.Click += AirconToolStripMenuItem3_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem Megane1ToolStripMenuItem3
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Megane1ToolStripMenuItem3;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Megane1ToolStripMenuItem3 = value;
            }
        }
        internal virtual ToolStripMenuItem EngineFenixToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineFenixToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineFenixToolStripMenuItem != null)
                {
                    _EngineFenixToolStripMenuItem.Click -= EngineFenixToolStripMenuItem_Click;
                }

                _EngineFenixToolStripMenuItem = value;
                if (_EngineFenixToolStripMenuItem != null)
                {
                    _EngineFenixToolStripMenuItem.Click += EngineFenixToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem EngineFenixToolStripMenuItem1
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineFenixToolStripMenuItem1;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineFenixToolStripMenuItem1 != null)
                {
                    _EngineFenixToolStripMenuItem1.Click -= EngineFenixToolStripMenuItem1_Click;
                }

                _EngineFenixToolStripMenuItem1 = value;
                if (_EngineFenixToolStripMenuItem1 != null)
                {
                    _EngineFenixToolStripMenuItem1.Click += EngineFenixToolStripMenuItem1_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem EngineFenixToolStripMenuItem2
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineFenixToolStripMenuItem2;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineFenixToolStripMenuItem2 != null)
                {
                    _EngineFenixToolStripMenuItem2.Click -= EngineFenixToolStripMenuItem2_Click;
                }

                _EngineFenixToolStripMenuItem2 = value;
                if (_EngineFenixToolStripMenuItem2 != null)
                {
                    _EngineFenixToolStripMenuItem2.Click += EngineFenixToolStripMenuItem2_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem SeatsToolStripMenuItem2
        {
            [DebuggerNonUserCode()]
            get
            {
                return _SeatsToolStripMenuItem2;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_SeatsToolStripMenuItem2 != null)
                {
                    _SeatsToolStripMenuItem2.Click -= SeatsToolStripMenuItem2_Click;
                }

                _SeatsToolStripMenuItem2 = value;
                if (_SeatsToolStripMenuItem2 != null)
                {
                    _SeatsToolStripMenuItem2.Click += SeatsToolStripMenuItem2_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem SeatsToolStripMenuItem1
        {
            [DebuggerNonUserCode()]
            get
            {
                return _SeatsToolStripMenuItem1;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_SeatsToolStripMenuItem1 != null)
                {
                    _SeatsToolStripMenuItem1.Click -= SeatsToolStripMenuItem1_Click;
                }

                _SeatsToolStripMenuItem1 = value;
                if (_SeatsToolStripMenuItem1 != null)
                {
                    _SeatsToolStripMenuItem1.Click += SeatsToolStripMenuItem1_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem EngineECUFenixToolStripMenuItem2
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineECUFenixToolStripMenuItem2;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineECUFenixToolStripMenuItem2 != null)
                {
                    _EngineECUFenixToolStripMenuItem2.Click -= EngineECUFenixToolStripMenuItem2_Click;
                }

                _EngineECUFenixToolStripMenuItem2 = value;
                if (_EngineECUFenixToolStripMenuItem2 != null)
                {
                    _EngineECUFenixToolStripMenuItem2.Click += EngineECUFenixToolStripMenuItem2_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem Twingo1ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Twingo1ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Twingo1ToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem EngineECUMagnetiMarelliToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineECUMagnetiMarelliToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineECUMagnetiMarelliToolStripMenuItem != null)
                {
                    _EngineECUMagnetiMarelliToolStripMenuItem.Click -= EngineECUMagnetiMarelliToolStripMenuItem_Click;
                }

                _EngineECUMagnetiMarelliToolStripMenuItem = value;
                if (_EngineECUMagnetiMarelliToolStripMenuItem != null)
                {
                    _EngineECUMagnetiMarelliToolStripMenuItem.Click += EngineECUMagnetiMarelliToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem AirconToolStripMenuItem7
        {
            [DebuggerNonUserCode()]
            get
            {
                return _AirconToolStripMenuItem7;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_AirconToolStripMenuItem7 != null)
                {
                    _AirconToolStripMenuItem7.Click -= AirconToolStripMenuItem7_Click;
                }

                _AirconToolStripMenuItem7 = value;
                if (_AirconToolStripMenuItem7 != null)
                {
                    _AirconToolStripMenuItem7.Click += AirconToolStripMenuItem7_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem ABSBosch4x3ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _ABSBosch4x3ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ABSBosch4x3ToolStripMenuItem != null)
                {
                    _ABSBosch4x3ToolStripMenuItem.Click -= ABSBosch4x3ToolStripMenuItem_Click;
                }

                _ABSBosch4x3ToolStripMenuItem = value;
                if (_ABSBosch4x3ToolStripMenuItem != null)
                {
                    _ABSBosch4x3ToolStripMenuItem.Click += ABSBosch4x3ToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem ABSBosch4x4ToolStripMenuItem1
        {
            [DebuggerNonUserCode()]
            get
            {
                return _ABSBosch4x4ToolStripMenuItem1;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ABSBosch4x4ToolStripMenuItem1 != null)
                {
                    _ABSBosch4x4ToolStripMenuItem1.Click -= ABSBosch4x4ToolStripMenuItem1_Click;
                }

                _ABSBosch4x4ToolStripMenuItem1 = value;
                if (_ABSBosch4x4ToolStripMenuItem1 != null)
                {
                    _ABSBosch4x4ToolStripMenuItem1.Click += ABSBosch4x4ToolStripMenuItem1_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem ShockAbsorberToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _ShockAbsorberToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ShockAbsorberToolStripMenuItem != null)
                {
                    _ShockAbsorberToolStripMenuItem.Click -= ShockAbsorberToolStripMenuItem_Click;
                }

                _ShockAbsorberToolStripMenuItem = value;
                if (_ShockAbsorberToolStripMenuItem != null)
                {
                    _ShockAbsorberToolStripMenuItem.Click += ShockAbsorberToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem SteeringToolStripMenuItem1
        {
            [DebuggerNonUserCode()]
            get
            {
                return _SteeringToolStripMenuItem1;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_SteeringToolStripMenuItem1 != null)
                {
                    _SteeringToolStripMenuItem1.Click -= SteeringToolStripMenuItem1_Click;
                }

                _SteeringToolStripMenuItem1 = value;
                if (_SteeringToolStripMenuItem1 != null)
                {
                    _SteeringToolStripMenuItem1.Click += SteeringToolStripMenuItem1_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem ABS4x2BoschToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _ABS4x2BoschToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ABS4x2BoschToolStripMenuItem != null)
                {
                    _ABS4x2BoschToolStripMenuItem.Click -= ABS4x2BoschToolStripMenuItem_Click;
                }

                _ABS4x2BoschToolStripMenuItem = value;
                if (_ABS4x2BoschToolStripMenuItem != null)
                {
                    _ABS4x2BoschToolStripMenuItem.Click += ABS4x2BoschToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem ABS4x4BoschToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _ABS4x4BoschToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_ABS4x4BoschToolStripMenuItem != null)
                {
                    _ABS4x4BoschToolStripMenuItem.Click -= ABS4x4BoschToolStripMenuItem_Click;
                }

                _ABS4x4BoschToolStripMenuItem = value;
                if (_ABS4x4BoschToolStripMenuItem != null)
                {
                    _ABS4x4BoschToolStripMenuItem.Click += ABS4x4BoschToolStripMenuItem_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem Clio2ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Clio2ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Clio2ToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem Megane2ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Megane2ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Megane2ToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem Laguna2ToolStripMenuItem
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Laguna2ToolStripMenuItem;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Laguna2ToolStripMenuItem = value;
            }
        }
        internal virtual ToolStripMenuItem EngineECUSiriusToolStripMenuItem1
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineECUSiriusToolStripMenuItem1;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineECUSiriusToolStripMenuItem1 != null)
                {
                    _EngineECUSiriusToolStripMenuItem1.Click -= EngineECUSiriusToolStripMenuItem1_Click;
                }

                _EngineECUSiriusToolStripMenuItem1 = value;
                if (_EngineECUSiriusToolStripMenuItem1 != null)
                {
                    _EngineECUSiriusToolStripMenuItem1.Click += EngineECUSiriusToolStripMenuItem1_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem EngineECUSiriusToolStripMenuItem2
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineECUSiriusToolStripMenuItem2;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineECUSiriusToolStripMenuItem2 != null)
                {
                    _EngineECUSiriusToolStripMenuItem2.Click -= EngineECUSiriusToolStripMenuItem2_Click;
                }

                _EngineECUSiriusToolStripMenuItem2 = value;
                if (_EngineECUSiriusToolStripMenuItem2 != null)
                {
                    _EngineECUSiriusToolStripMenuItem2.Click += EngineECUSiriusToolStripMenuItem2_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem EngineECUSiriusToolStripMenuItem3
        {
            [DebuggerNonUserCode()]
            get
            {
                return _EngineECUSiriusToolStripMenuItem3;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_EngineECUSiriusToolStripMenuItem3 != null)
                {
                    _EngineECUSiriusToolStripMenuItem3.Click -= EngineECUSiriusToolStripMenuItem3_Click;
                }

                _EngineECUSiriusToolStripMenuItem3 = value;
                if (_EngineECUSiriusToolStripMenuItem3 != null)
                {
                    _EngineECUSiriusToolStripMenuItem3.Click += EngineECUSiriusToolStripMenuItem3_Click;
                }
            }
        }
        internal virtual ToolStripMenuItem Espace2ToolStripMenuItem1
        {
            [DebuggerNonUserCode()]
            get
            {
                return _Espace2ToolStripMenuItem1;
            }

            [DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Espace2ToolStripMenuItem1 = value;
            }
        }
    }
}
