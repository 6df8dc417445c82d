using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace XR25_PC1_223
{
    public partial class Form2 : Form
    {
        internal virtual ToolStripMenuItem CabrioToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _CabrioToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = CabrioToolStripMenuItem_Click;
                if (_CabrioToolStripMenuItem != null)
                {
                    _CabrioToolStripMenuItem.Click -= eventHandler;
                }
                _CabrioToolStripMenuItem = value;
                if (_CabrioToolStripMenuItem != null)
                {
                    _CabrioToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem EngineECUDieselToolStripMenuItem1
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineECUDieselToolStripMenuItem1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineECUDieselToolStripMenuItem1_Click;
                if (_EngineECUDieselToolStripMenuItem1 != null)
                {
                    _EngineECUDieselToolStripMenuItem1.Click -= eventHandler;
                }
                _EngineECUDieselToolStripMenuItem1 = value;
                if (_EngineECUDieselToolStripMenuItem1 != null)
                {
                    _EngineECUDieselToolStripMenuItem1.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem AirconToolStripMenuItem2
        {
            [DebuggerNonUserCode]
            get
            {
                return _AirconToolStripMenuItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = AirconToolStripMenuItem2_Click;
                if (_AirconToolStripMenuItem2 != null)
                {
                    _AirconToolStripMenuItem2.Click -= eventHandler;
                }
                _AirconToolStripMenuItem2 = value;
                if (_AirconToolStripMenuItem2 != null)
                {
                    _AirconToolStripMenuItem2.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem BVALMOToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _BVALMOToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = BVALMOToolStripMenuItem_Click;
                if (_BVALMOToolStripMenuItem != null)
                {
                    _BVALMOToolStripMenuItem.Click -= eventHandler;
                }
                _BVALMOToolStripMenuItem = value;
                if (_BVALMOToolStripMenuItem != null)
                {
                    _BVALMOToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem BVADPOToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _BVADPOToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = BVADPOToolStripMenuItem_Click;
                if (_BVADPOToolStripMenuItem != null)
                {
                    _BVADPOToolStripMenuItem.Click -= eventHandler;
                }
                _BVADPOToolStripMenuItem = value;
                if (_BVADPOToolStripMenuItem != null)
                {
                    _BVADPOToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem WindowToolStripMenuItem2
        {
            [DebuggerNonUserCode]
            get
            {
                return _WindowToolStripMenuItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _WindowToolStripMenuItem2 = value;
            }
        }

        internal virtual ToolStripMenuItem FenixConnectionToolStripMenuItem1
        {
            [DebuggerNonUserCode]
            get
            {
                return _FenixConnectionToolStripMenuItem1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _FenixConnectionToolStripMenuItem1 = value;
            }
        }

        internal virtual ToolStripMenuItem OBDConnectionToolStripMenuItem2
        {
            [DebuggerNonUserCode]
            get
            {
                return _OBDConnectionToolStripMenuItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _OBDConnectionToolStripMenuItem2 = value;
            }
        }

        internal virtual ToolStripMenuItem LogFileToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _LogFileToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _LogFileToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem DialsToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _DialsToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _DialsToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem ScanToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _ScanToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _ScanToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem OBDScanToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _OBDScanToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _OBDScanToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem FenixScanToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _FenixScanToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _FenixScanToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem HelpToolStripMenuItem2
        {
            [DebuggerNonUserCode]
            get
            {
                return _HelpToolStripMenuItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _HelpToolStripMenuItem2 = value;
            }
        }

        internal virtual ToolStripMenuItem CarsToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _CarsToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _CarsToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem R5ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _R5ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _R5ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem R19ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _R19ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _R19ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem R21ToolStripMenuItem3
        {
            [DebuggerNonUserCode]
            get
            {
                return _R21ToolStripMenuItem3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _R21ToolStripMenuItem3 = value;
            }
        }

        internal virtual ToolStripMenuItem R25ToolStripMenuItem3
        {
            [DebuggerNonUserCode]
            get
            {
                return _R25ToolStripMenuItem3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _R25ToolStripMenuItem3 = value;
            }
        }

        internal virtual ToolStripMenuItem Clio1ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _Clio1ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _Clio1ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem Laguna1ToolStripMenuItem3
        {
            [DebuggerNonUserCode]
            get
            {
                return _Laguna1ToolStripMenuItem3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _Laguna1ToolStripMenuItem3 = value;
            }
        }

        internal virtual ToolStripMenuItem Safrane1ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _Safrane1ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = Safrane1ToolStripMenuItem_Click;
                if (_Safrane1ToolStripMenuItem != null)
                {
                    _Safrane1ToolStripMenuItem.Click -= eventHandler;
                }
                _Safrane1ToolStripMenuItem = value;
                if (_Safrane1ToolStripMenuItem != null)
                {
                    _Safrane1ToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem EspaceToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _EspaceToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _EspaceToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem EngineFenix202230ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineFenix202230ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineFenix202230ToolStripMenuItem_Click;
                if (_EngineFenix202230ToolStripMenuItem != null)
                {
                    _EngineFenix202230ToolStripMenuItem.Click -= eventHandler;
                }
                _EngineFenix202230ToolStripMenuItem = value;
                if (_EngineFenix202230ToolStripMenuItem != null)
                {
                    _EngineFenix202230ToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem AirconToolStripMenuItem3
        {
            [DebuggerNonUserCode]
            get
            {
                return _AirconToolStripMenuItem3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = AirconToolStripMenuItem3_Click;
                if (_AirconToolStripMenuItem3 != null)
                {
                    _AirconToolStripMenuItem3.Click -= eventHandler;
                }
                _AirconToolStripMenuItem3 = value;
                if (_AirconToolStripMenuItem3 != null)
                {
                    _AirconToolStripMenuItem3.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem Megane1ToolStripMenuItem3
        {
            [DebuggerNonUserCode]
            get
            {
                return _Megane1ToolStripMenuItem3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _Megane1ToolStripMenuItem3 = value;
            }
        }

        internal virtual ToolStripMenuItem EngineFenixToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineFenixToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineFenixToolStripMenuItem_Click;
                if (_EngineFenixToolStripMenuItem != null)
                {
                    _EngineFenixToolStripMenuItem.Click -= eventHandler;
                }
                _EngineFenixToolStripMenuItem = value;
                if (_EngineFenixToolStripMenuItem != null)
                {
                    _EngineFenixToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem EngineFenixToolStripMenuItem1
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineFenixToolStripMenuItem1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineFenixToolStripMenuItem1_Click;
                if (_EngineFenixToolStripMenuItem1 != null)
                {
                    _EngineFenixToolStripMenuItem1.Click -= eventHandler;
                }
                _EngineFenixToolStripMenuItem1 = value;
                if (_EngineFenixToolStripMenuItem1 != null)
                {
                    _EngineFenixToolStripMenuItem1.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem EngineFenixToolStripMenuItem2
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineFenixToolStripMenuItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineFenixToolStripMenuItem2_Click;
                if (_EngineFenixToolStripMenuItem2 != null)
                {
                    _EngineFenixToolStripMenuItem2.Click -= eventHandler;
                }
                _EngineFenixToolStripMenuItem2 = value;
                if (_EngineFenixToolStripMenuItem2 != null)
                {
                    _EngineFenixToolStripMenuItem2.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem SeatsToolStripMenuItem2
        {
            [DebuggerNonUserCode]
            get
            {
                return _SeatsToolStripMenuItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = SeatsToolStripMenuItem2_Click;
                if (_SeatsToolStripMenuItem2 != null)
                {
                    _SeatsToolStripMenuItem2.Click -= eventHandler;
                }
                _SeatsToolStripMenuItem2 = value;
                if (_SeatsToolStripMenuItem2 != null)
                {
                    _SeatsToolStripMenuItem2.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem SeatsToolStripMenuItem1
        {
            [DebuggerNonUserCode]
            get
            {
                return _SeatsToolStripMenuItem1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = SeatsToolStripMenuItem1_Click;
                if (_SeatsToolStripMenuItem1 != null)
                {
                    _SeatsToolStripMenuItem1.Click -= eventHandler;
                }
                _SeatsToolStripMenuItem1 = value;
                if (_SeatsToolStripMenuItem1 != null)
                {
                    _SeatsToolStripMenuItem1.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem EngineECUFenixToolStripMenuItem2
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineECUFenixToolStripMenuItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineECUFenixToolStripMenuItem2_Click;
                if (_EngineECUFenixToolStripMenuItem2 != null)
                {
                    _EngineECUFenixToolStripMenuItem2.Click -= eventHandler;
                }
                _EngineECUFenixToolStripMenuItem2 = value;
                if (_EngineECUFenixToolStripMenuItem2 != null)
                {
                    _EngineECUFenixToolStripMenuItem2.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem Twingo1ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _Twingo1ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _Twingo1ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem EngineECUMagnetiMarelliToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineECUMagnetiMarelliToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineECUMagnetiMarelliToolStripMenuItem_Click;
                if (_EngineECUMagnetiMarelliToolStripMenuItem != null)
                {
                    _EngineECUMagnetiMarelliToolStripMenuItem.Click -= eventHandler;
                }
                _EngineECUMagnetiMarelliToolStripMenuItem = value;
                if (_EngineECUMagnetiMarelliToolStripMenuItem != null)
                {
                    _EngineECUMagnetiMarelliToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem AirconToolStripMenuItem7
        {
            [DebuggerNonUserCode]
            get
            {
                return _AirconToolStripMenuItem7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = AirconToolStripMenuItem7_Click;
                if (_AirconToolStripMenuItem7 != null)
                {
                    _AirconToolStripMenuItem7.Click -= eventHandler;
                }
                _AirconToolStripMenuItem7 = value;
                if (_AirconToolStripMenuItem7 != null)
                {
                    _AirconToolStripMenuItem7.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem ABSBosch4x3ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _ABSBosch4x3ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = ABSBosch4x3ToolStripMenuItem_Click;
                if (_ABSBosch4x3ToolStripMenuItem != null)
                {
                    _ABSBosch4x3ToolStripMenuItem.Click -= eventHandler;
                }
                _ABSBosch4x3ToolStripMenuItem = value;
                if (_ABSBosch4x3ToolStripMenuItem != null)
                {
                    _ABSBosch4x3ToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem ABSBosch4x4ToolStripMenuItem1
        {
            [DebuggerNonUserCode]
            get
            {
                return _ABSBosch4x4ToolStripMenuItem1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = ABSBosch4x4ToolStripMenuItem1_Click;
                if (_ABSBosch4x4ToolStripMenuItem1 != null)
                {
                    _ABSBosch4x4ToolStripMenuItem1.Click -= eventHandler;
                }
                _ABSBosch4x4ToolStripMenuItem1 = value;
                if (_ABSBosch4x4ToolStripMenuItem1 != null)
                {
                    _ABSBosch4x4ToolStripMenuItem1.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem ShockAbsorberToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _ShockAbsorberToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = ShockAbsorberToolStripMenuItem_Click;
                if (_ShockAbsorberToolStripMenuItem != null)
                {
                    _ShockAbsorberToolStripMenuItem.Click -= eventHandler;
                }
                _ShockAbsorberToolStripMenuItem = value;
                if (_ShockAbsorberToolStripMenuItem != null)
                {
                    _ShockAbsorberToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem SteeringToolStripMenuItem1
        {
            [DebuggerNonUserCode]
            get
            {
                return _SteeringToolStripMenuItem1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = SteeringToolStripMenuItem1_Click;
                if (_SteeringToolStripMenuItem1 != null)
                {
                    _SteeringToolStripMenuItem1.Click -= eventHandler;
                }
                _SteeringToolStripMenuItem1 = value;
                if (_SteeringToolStripMenuItem1 != null)
                {
                    _SteeringToolStripMenuItem1.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem ABS4x2BoschToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _ABS4x2BoschToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = ABS4x2BoschToolStripMenuItem_Click;
                if (_ABS4x2BoschToolStripMenuItem != null)
                {
                    _ABS4x2BoschToolStripMenuItem.Click -= eventHandler;
                }
                _ABS4x2BoschToolStripMenuItem = value;
                if (_ABS4x2BoschToolStripMenuItem != null)
                {
                    _ABS4x2BoschToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem ABS4x4BoschToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _ABS4x4BoschToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = ABS4x4BoschToolStripMenuItem_Click;
                if (_ABS4x4BoschToolStripMenuItem != null)
                {
                    _ABS4x4BoschToolStripMenuItem.Click -= eventHandler;
                }
                _ABS4x4BoschToolStripMenuItem = value;
                if (_ABS4x4BoschToolStripMenuItem != null)
                {
                    _ABS4x4BoschToolStripMenuItem.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem Clio2ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _Clio2ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _Clio2ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem Megane2ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _Megane2ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _Megane2ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem Laguna2ToolStripMenuItem
        {
            [DebuggerNonUserCode]
            get
            {
                return _Laguna2ToolStripMenuItem;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                _Laguna2ToolStripMenuItem = value;
            }
        }

        internal virtual ToolStripMenuItem EngineECUSiriusToolStripMenuItem1
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineECUSiriusToolStripMenuItem1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineECUSiriusToolStripMenuItem1_Click;
                if (_EngineECUSiriusToolStripMenuItem1 != null)
                {
                    _EngineECUSiriusToolStripMenuItem1.Click -= eventHandler;
                }
                _EngineECUSiriusToolStripMenuItem1 = value;
                if (_EngineECUSiriusToolStripMenuItem1 != null)
                {
                    _EngineECUSiriusToolStripMenuItem1.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem EngineECUSiriusToolStripMenuItem2
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineECUSiriusToolStripMenuItem2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineECUSiriusToolStripMenuItem2_Click;
                if (_EngineECUSiriusToolStripMenuItem2 != null)
                {
                    _EngineECUSiriusToolStripMenuItem2.Click -= eventHandler;
                }
                _EngineECUSiriusToolStripMenuItem2 = value;
                if (_EngineECUSiriusToolStripMenuItem2 != null)
                {
                    _EngineECUSiriusToolStripMenuItem2.Click += eventHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem EngineECUSiriusToolStripMenuItem3
        {
            [DebuggerNonUserCode]
            get
            {
                return _EngineECUSiriusToolStripMenuItem3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [DebuggerNonUserCode]
            set
            {
                EventHandler eventHandler = EngineECUSiriusToolStripMenuItem3_Click;
                if (_EngineECUSiriusToolStripMenuItem3 != null)
                {
                    _EngineECUSiriusToolStripMenuItem3.Click -= eventHandler;
                }
                _EngineECUSiriusToolStripMenuItem3 = value;
                if (_EngineECUSiriusToolStripMenuItem3 != null)
                {
                    _EngineECUSiriusToolStripMenuItem3.Click += eventHandler;
                }
            }
        }
    }
}
