<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HowDoIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpFavoritesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegisterProductToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutXR25PCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PINConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OBDConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ECUGaugesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ECUScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstallFontFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LogFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DrivesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WwwcalameocomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadmeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XR25ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InterfaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PinRenaultFenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PinVAGCOMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PinAdapterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DataToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FormatToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.XR25PCManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VersionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FenixInterfaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OBDInterfaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveLogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FenixConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OBDConnectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ECUScanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconRenaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.R21ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsernameTextBox = New System.Windows.Forms.TextBox
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.Timer4A = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5A = New System.Windows.Forms.Timer(Me.components)
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBox_Tacho = New System.Windows.Forms.CheckBox
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Grid_Fenix = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button_cont = New System.Windows.Forms.Button
        Me.Grid_fenix_ID = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Output = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Laguna1SafraneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AirbagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GearboxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DPOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Safrane17ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.R25ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane149ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AisinWarnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.R21ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.R25ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane1ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Espace1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Espace2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.R21ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.R25ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.LagunaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SafraneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Clio122ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane127Fenix5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IntrumentPanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SafraneX5432ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna1X5632ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.Master36BoschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SteeringToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImmobiliserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SafraneX5413ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.A4114ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EspaceX6655ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault25X298VDOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault25X299ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna1ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault53FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault93FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault113FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault193FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault213FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault253FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Espace13FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Espace23FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.M24ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna1X5619ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Express3FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault219ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParkingBrakeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault212ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Renault252ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna111BoscToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Safrane18ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeechControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Safrane20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TelephoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Safrane21ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SafraneBiTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TevesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TevesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.M26ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.A4235ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane137ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane138ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna139ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna13FenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EVEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Clio140ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Clio141ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutomaticClutchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Twingo46ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane148AutolivToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Safrane54ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.GaugesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UCHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LPGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NavigationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DataToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.A1OxygenSensorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMBMJToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControllerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.Fiche2140ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Fiche4163ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VDOSusoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SteeringControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSBosch4x2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSBosch4x4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECU4inj50OctetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAA41ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspensionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SteeringControToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TalkingModuleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RadioTelephoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUACDelcoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSafraneBiturboToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSiriusFenix5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSTevesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentPanelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSTevesX06ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUDieselSagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAA42ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschDieselMasterS9UToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SteeringControlToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImmobiliserToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImmobileserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ElectricVehiculeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ElectricVehiculeChargerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECULucasDieselToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAAisinWarnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UCHToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AutomaticClutchToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AirbagToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AirbagToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUDieselToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UltrasonicAlarmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSBoschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HeadlightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentPanelJ66ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImmobiliserToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MultitimingRelayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CabrioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUDieselToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.BVALMOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVADPOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.FenixConnectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OBDConnectionToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.LogFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DialsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OBDScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FenixScanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CarsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.R5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.R19ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.R21ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.R25ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Clio1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna1ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Safrane1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EspaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineFenix202230ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane1ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineFenixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineFenixToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineFenixToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SeatsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SeatsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Twingo1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUMagnetiMarelliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSBosch4x3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSBosch4x4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ShockAbsorberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SteeringToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABS4x2BoschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABS4x4BoschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Clio2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Megane2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Laguna2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSiriusToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSiriusToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSiriusToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.Espace2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutXR25PCToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VersionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RegisteringKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutomatedClutchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Connect12PinFTDIInterfaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectVAGCOMInterfaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControllerToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControllerToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMBMJToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMBMJToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.R9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.R18ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.R20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.AlpineD500ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUMagnetiMarelliToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUAXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSagemSafirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KangooToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSiemensToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUMagnetiMarelliToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSagemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUACDelcoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoscjToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschMotronicToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECULucasDieselToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.CabrioControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSiemensToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SeatsToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.SuspensionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SteeringToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSTevesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentPanelToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSagemDieselToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfraredKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECULucasDieselToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschMotronicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUACDelcoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUMagnetiMarelliToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.BVAMToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUSagemSafirToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfraredKeyToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ElectricVehicleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ElectricVehicleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECULucasDieselToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschDieselToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EDC16BoschToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.S3000SagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SID301SiemensToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FicheIVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IntelligentConnectionBoxToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.IntelligentConnectionBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImmobiliserToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.UCHToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GearboxToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentPanelToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUDieselToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TransponderIRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransponderRFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GearboxToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GearboxToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControlToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControlToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControlToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControlToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.R11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.TextBox66 = New System.Windows.Forms.TextBox
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.TextBox70 = New System.Windows.Forms.TextBox
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem303 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem235 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem234 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem304 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem305 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem294 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem292 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem290 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem293 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem295 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem296 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem297 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem298 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem299 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem300 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem301 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem302 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem306 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem291 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem289 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem276 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem286 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem277 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem275 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem274 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem272 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem273 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem278 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem279 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem280 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem281 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem282 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem283 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem284 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem285 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem287 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem288 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem307 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem308 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem309 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem310 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem311 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem312 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem313 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem314 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem315 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem316 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem317 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem318 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem319 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem320 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem321 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem322 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem323 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem324 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem325 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem326 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem327 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem328 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem329 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem330 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem331 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem332 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem333 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem334 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem335 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem336 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem337 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem338 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem339 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem340 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem341 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem342 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem343 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem344 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem345 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem346 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem347 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem348 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem349 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem350 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem351 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem352 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem353 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem354 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem355 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem356 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem357 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem358 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem359 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem360 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem361 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem362 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem363 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem364 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem365 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem366 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem367 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem368 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem369 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem370 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem371 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem372 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem373 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem374 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem375 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem376 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem377 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem378 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem379 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem380 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem381 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem382 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem383 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem384 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem385 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem386 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem387 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem388 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem389 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem390 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem391 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem392 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem393 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem394 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem395 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem396 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem397 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem398 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem399 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem400 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem401 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem402 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem403 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem404 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem405 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem406 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem407 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem408 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem409 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem410 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem411 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem412 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem413 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem414 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem415 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem416 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem417 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem418 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem419 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem420 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem421 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem422 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem423 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem424 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem425 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem426 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem427 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem428 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem429 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem430 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem431 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem432 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem433 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem434 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem435 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem436 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem437 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem438 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem439 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem440 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem441 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem442 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem443 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem444 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem445 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem446 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem447 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem448 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem449 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem450 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem451 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem452 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem453 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem454 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem455 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem456 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem271 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem269 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem177 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem185 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem178 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem176 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem175 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem172 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem173 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem179 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem180 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem181 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem182 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem183 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem184 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem187 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem186 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem188 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem174 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem171 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem169 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem141 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem144 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem142 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem140 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem138 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem136 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem139 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem143 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem146 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem167 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem170 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem168 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem149 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem147 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem145 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem148 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem150 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem151 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem152 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem153 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem154 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem155 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem156 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem157 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem158 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem159 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem160 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem161 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem162 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem163 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem164 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem165 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem166 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem208 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem207 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem206 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem204 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem193 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem196 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem194 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem192 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem190 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem189 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem191 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem195 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem198 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem202 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem205 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem203 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem201 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem199 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem197 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem200 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem137 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem135 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem134 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem128 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem130 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem129 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem127 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem119 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem117 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem120 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem121 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem122 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem123 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem124 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem125 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem126 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem132 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem131 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem133 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem118 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem116 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem114 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.TextBox71 = New System.Windows.Forms.TextBox
        Me.TextBox72 = New System.Windows.Forms.TextBox
        Me.TextBox73 = New System.Windows.Forms.TextBox
        Me.TextBox74 = New System.Windows.Forms.TextBox
        Me.TextBox75 = New System.Windows.Forms.TextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.TextBox1d = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox20d = New System.Windows.Forms.TextBox
        Me.TextBox20g = New System.Windows.Forms.TextBox
        Me.TextBox19d = New System.Windows.Forms.TextBox
        Me.TextBox19g = New System.Windows.Forms.TextBox
        Me.TextBox18d = New System.Windows.Forms.TextBox
        Me.TextBox18g = New System.Windows.Forms.TextBox
        Me.TextBox17d = New System.Windows.Forms.TextBox
        Me.TextBox17g = New System.Windows.Forms.TextBox
        Me.TextBox16d = New System.Windows.Forms.TextBox
        Me.TextBox16g = New System.Windows.Forms.TextBox
        Me.TextBox15d = New System.Windows.Forms.TextBox
        Me.TextBox15g = New System.Windows.Forms.TextBox
        Me.TextBox14d = New System.Windows.Forms.TextBox
        Me.TextBox14g = New System.Windows.Forms.TextBox
        Me.TextBox13d = New System.Windows.Forms.TextBox
        Me.TextBox13g = New System.Windows.Forms.TextBox
        Me.TextBox12d = New System.Windows.Forms.TextBox
        Me.TextBox12g = New System.Windows.Forms.TextBox
        Me.TextBox11d = New System.Windows.Forms.TextBox
        Me.TextBox11g = New System.Windows.Forms.TextBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox10d = New System.Windows.Forms.TextBox
        Me.TextBox10g = New System.Windows.Forms.TextBox
        Me.TextBox9d = New System.Windows.Forms.TextBox
        Me.TextBox9g = New System.Windows.Forms.TextBox
        Me.TextBox8d = New System.Windows.Forms.TextBox
        Me.TextBox8g = New System.Windows.Forms.TextBox
        Me.TextBox7d = New System.Windows.Forms.TextBox
        Me.TextBox7g = New System.Windows.Forms.TextBox
        Me.TextBox6d = New System.Windows.Forms.TextBox
        Me.TextBox6g = New System.Windows.Forms.TextBox
        Me.TextBox5d = New System.Windows.Forms.TextBox
        Me.TextBox5g = New System.Windows.Forms.TextBox
        Me.TextBox4d = New System.Windows.Forms.TextBox
        Me.TextBox4g = New System.Windows.Forms.TextBox
        Me.TextBox3d = New System.Windows.Forms.TextBox
        Me.TextBox3g = New System.Windows.Forms.TextBox
        Me.TextBox2d = New System.Windows.Forms.TextBox
        Me.TextBox2g = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.blinkerbox = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button_G = New System.Windows.Forms.Button
        Me.Button_C = New System.Windows.Forms.Button
        Me.Button_V = New System.Windows.Forms.Button
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox
        Me.Button_3 = New System.Windows.Forms.Button
        Me.Button_2 = New System.Windows.Forms.Button
        Me.Button_1 = New System.Windows.Forms.Button
        Me.Button_6 = New System.Windows.Forms.Button
        Me.Button_5 = New System.Windows.Forms.Button
        Me.Button_4 = New System.Windows.Forms.Button
        Me.Button_9 = New System.Windows.Forms.Button
        Me.Button_8 = New System.Windows.Forms.Button
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox_CHASSISXR25 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.TextBox_VINXR25 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TextBox_CARXR25 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Button_star = New System.Windows.Forms.Button
        Me.Button_0 = New System.Windows.Forms.Button
        Me.Button_fence = New System.Windows.Forms.Button
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.TextBox_FENIXXR25 = New System.Windows.Forms.TextBox
        Me.TextBox_ENGINEXR25 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.TextBox_YEARXR25 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.Button_D = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.TextBox1g = New System.Windows.Forms.TextBox
        Me.Button_7 = New System.Windows.Forms.Button
        Me.TextBoxP50 = New System.Windows.Forms.TextBox
        Me.TextBoxP35 = New System.Windows.Forms.TextBox
        Me.TextBoxP15 = New System.Windows.Forms.TextBox
        Me.TextBoxP13 = New System.Windows.Forms.TextBox
        Me.TextBoxP12 = New System.Windows.Forms.TextBox
        Me.TextBoxP06 = New System.Windows.Forms.TextBox
        Me.TextBoxP05 = New System.Windows.Forms.TextBox
        Me.TextBoxP30 = New System.Windows.Forms.TextBox
        Me.TextBoxP18 = New System.Windows.Forms.TextBox
        Me.TextBoxP31 = New System.Windows.Forms.TextBox
        Me.TextBoxP17 = New System.Windows.Forms.TextBox
        Me.TextBoxP16 = New System.Windows.Forms.TextBox
        Me.TextBoxP04 = New System.Windows.Forms.TextBox
        Me.TextBoxP03 = New System.Windows.Forms.TextBox
        Me.TextBoxP02 = New System.Windows.Forms.TextBox
        Me.TextBoxP01 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.AxMSChart51 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart35 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart31 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart30 = New AxMSChart20Lib.AxMSChart
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.AxMSChart18 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart17 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart16 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart15 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart13 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart12 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart6 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart5 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart4 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart3 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart2 = New AxMSChart20Lib.AxMSChart
        Me.AxMSChart1 = New AxMSChart20Lib.AxMSChart
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.TextBoxD02 = New System.Windows.Forms.TextBox
        Me.TextBoxD04 = New System.Windows.Forms.TextBox
        Me.TextBoxD18 = New System.Windows.Forms.TextBox
        Me.TextBoxD06 = New System.Windows.Forms.TextBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.TextBoxD16 = New System.Windows.Forms.TextBox
        Me.TextBoxD17 = New System.Windows.Forms.TextBox
        Me.TextBoxD01 = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.TextBoxD03 = New System.Windows.Forms.TextBox
        Me.TextBoxD26 = New System.Windows.Forms.TextBox
        Me.TextBoxD50 = New System.Windows.Forms.TextBox
        Me.TextBoxD05 = New System.Windows.Forms.TextBox
        Me.TextBoxD12 = New System.Windows.Forms.TextBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.OvalShape6 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.Label117 = New System.Windows.Forms.Label
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.OvalShape13 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape5 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape7 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape8 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.LineShape11 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape12 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.OvalShape2 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape13 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape14 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.OvalShape9 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.LineShape16 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape17 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.OvalShape10 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.LineShape18 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape19 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape20 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape21 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape15 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape22 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape23 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape24 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape26 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape27 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape28 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape29 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.OvalShape4 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape1 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape11 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.OvalShape3 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.LineShape33 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.OvalShape14 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.LineShape34 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape35 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape36 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape37 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape38 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape39 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape40 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape41 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape43 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape44 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape45 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape46 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape47 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape48 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape49 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.OvalShape12 = New Microsoft.VisualBasic.PowerPacks.OvalShape
        Me.LineShape50 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape42 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape25 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Label118 = New System.Windows.Forms.Label
        Me.ComboBoxLOG = New System.Windows.Forms.ComboBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.TextBoxLOG = New System.Windows.Forms.TextBox
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLOG = New System.Windows.Forms.Timer(Me.components)
        Me.Label124 = New System.Windows.Forms.Label
        Me.TextBox_Kw = New System.Windows.Forms.TextBox
        Me.TextBox_Ad = New System.Windows.Forms.TextBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.ComboBox_Soft = New System.Windows.Forms.ComboBox
        Me.TextBox_Dialog = New System.Windows.Forms.TextBox
        Me.TextBox_Obd_Blink = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.TextBox_Bd = New System.Windows.Forms.TextBox
        Me.TextBox_Description = New System.Windows.Forms.TextBox
        Me.TextBox_Serial = New System.Windows.Forms.TextBox
        Me.TextBox_Count = New System.Windows.Forms.TextBox
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.TREE_OBD = New System.Windows.Forms.TreeView
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.TextBox_Frame = New System.Windows.Forms.TextBox
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.Grid_OBD_ID = New System.Windows.Forms.DataGridView
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.Grid_OBD_PL = New System.Windows.Forms.DataGridView
        Me.TabPage16 = New System.Windows.Forms.TabPage
        Me.Grid_OBD_FP = New System.Windows.Forms.DataGridView
        Me.TabPage17 = New System.Windows.Forms.TabPage
        Me.Grid_OBD_ET = New System.Windows.Forms.DataGridView
        Me.TabPage18 = New System.Windows.Forms.TabPage
        Me.TextBox_OP = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Grid_OBD_Op = New System.Windows.Forms.DataGridView
        Me.TabPage19 = New System.Windows.Forms.TabPage
        Me.TextBox_ECU = New System.Windows.Forms.TextBox
        Me.DataGridView_ECU = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage20 = New System.Windows.Forms.TabPage
        Me.Button_ECUDetect = New System.Windows.Forms.Button
        Me.CheckBox_detectall = New System.Windows.Forms.CheckBox
        Me.CheckBox_Engine = New System.Windows.Forms.CheckBox
        Me.CheckBox_Heater = New System.Windows.Forms.CheckBox
        Me.CheckBox_Sonar = New System.Windows.Forms.CheckBox
        Me.CheckBox_PARK = New System.Windows.Forms.CheckBox
        Me.CheckBox_Audio = New System.Windows.Forms.CheckBox
        Me.CheckBox_Alarm = New System.Windows.Forms.CheckBox
        Me.CheckBox_GPL = New System.Windows.Forms.CheckBox
        Me.CheckBox_SUS = New System.Windows.Forms.CheckBox
        Me.CheckBox_VIT = New System.Windows.Forms.CheckBox
        Me.CheckBox_Voice = New System.Windows.Forms.CheckBox
        Me.CheckBox_Panel = New System.Windows.Forms.CheckBox
        Me.CheckBox_Charger = New System.Windows.Forms.CheckBox
        Me.CheckBox_EVE = New System.Windows.Forms.CheckBox
        Me.CheckBox_DAV = New System.Windows.Forms.CheckBox
        Me.CheckBox_BVA = New System.Windows.Forms.CheckBox
        Me.CheckBox_Clutch = New System.Windows.Forms.CheckBox
        Me.CheckBox_Light = New System.Windows.Forms.CheckBox
        Me.CheckBox_Airbag = New System.Windows.Forms.CheckBox
        Me.CheckBox_Seats = New System.Windows.Forms.CheckBox
        Me.CheckBox_UCH = New System.Windows.Forms.CheckBox
        Me.CheckBox64 = New System.Windows.Forms.CheckBox
        Me.CheckBox_IR = New System.Windows.Forms.CheckBox
        Me.CheckBox_Aircon = New System.Windows.Forms.CheckBox
        Me.CheckBox_ABS = New System.Windows.Forms.CheckBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.TextBox_List_ENGINE = New System.Windows.Forms.TextBox
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.TextBox_List_CHASSIS = New System.Windows.Forms.TextBox
        Me.TextBox_List_CAR = New System.Windows.Forms.TextBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.TextBox_List_VIN = New System.Windows.Forms.TextBox
        Me.TreeView_ECU_List = New System.Windows.Forms.TreeView
        Me.Label132 = New System.Windows.Forms.Label
        Me.TabControl3 = New System.Windows.Forms.TabControl
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TabPage21 = New System.Windows.Forms.TabPage
        Me.TabPage22 = New System.Windows.Forms.TabPage
        Me.TabPage23 = New System.Windows.Forms.TabPage
        Me.Grid_Fenix_FP = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage24 = New System.Windows.Forms.TabPage
        Me.Grid_fenix_ET = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabPage25 = New System.Windows.Forms.TabPage
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.DataGridView11 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn
        Me.Label119 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Label120 = New System.Windows.Forms.Label
        Me.ComboBox_Year = New System.Windows.Forms.ComboBox
        Me.TextBox_Chassis = New System.Windows.Forms.TextBox
        Me.TextBox_VIN = New System.Windows.Forms.TextBox
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.ComboBox_Entry = New System.Windows.Forms.ComboBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.TextBox_License = New System.Windows.Forms.TextBox
        Me.Label134 = New System.Windows.Forms.Label
        Me.Cancel = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.EngineECULucasDieselToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.InstrumentPanelToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschDieselToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschDieselToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSTevesToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSTevesToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschDieselToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.SeatsToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSBosch4x4ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfraredKeyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfraredKeyToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfraredKeyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfraredKeyToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfraredKeyToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSBendixToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSBendixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSBendixToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.AutomatedClutchToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Language = New System.Windows.Forms.ToolStripMenuItem
        Me.FrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GermanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItalianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpanishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenixToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.SteeringToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.TalkingModuleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RadioTelephoneToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBiturboToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschMotronicToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HeadlightToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUFenix5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECUBoschToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.AirconditioningToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSTevesToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfraredKeyToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.EngineECULucasDieselToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.UbicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AirbagToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ABSToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ImmobiliserToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeedControllerToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.TabPage18.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.TabPage20.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage21.SuspendLayout()
        Me.TabPage22.SuspendLayout()
        Me.TabPage23.SuspendLayout()
        Me.TabPage24.SuspendLayout()
        Me.TabPage25.SuspendLayout()
        CType(Me.Grid_Fenix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_fenix_ID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMSChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_OBD_ID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_OBD_PL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_OBD_FP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_OBD_ET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_OBD_Op, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView_ECU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_Fenix_FP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid_fenix_ET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem2, Me.DataToolStripMenuItem2, Me.CarsToolStripMenuItem, Me.WindowToolStripMenuItem2, Me.HelpToolStripMenuItem2, Me.Language, Me.NavigationToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1180, 24)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Item 1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenProjectToolStripMenuItem, Me.OpenFileToolStripMenuItem, Me.CloseToolStripMenuItem, Me.CloseProjectToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "File"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.SelectAllToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem207, Me.ToolStripMenuItem206, Me.ToolStripMenuItem204, Me.ToolStripMenuItem193, Me.ToolStripMenuItem196, Me.ToolStripMenuItem194, Me.ToolStripMenuItem192, Me.ToolStripMenuItem190, Me.ToolStripMenuItem189, Me.ToolStripMenuItem191, Me.ToolStripMenuItem195, Me.ToolStripMenuItem198, Me.ToolStripMenuItem202, Me.ToolStripMenuItem205, Me.ToolStripMenuItem203, Me.ToolStripMenuItem201, Me.ToolStripMenuItem199, Me.ToolStripMenuItem197, Me.ToolStripMenuItem200, Me.ToolStripMenuItem137, Me.ToolStripMenuItem135, Me.ToolStripMenuItem134, Me.ToolStripMenuItem128, Me.ToolStripMenuItem130, Me.ToolStripMenuItem129, Me.ToolStripMenuItem127, Me.ToolStripMenuItem119, Me.ToolStripMenuItem117, Me.ToolStripMenuItem120, Me.ToolStripMenuItem121, Me.ToolStripMenuItem122, Me.ToolStripMenuItem123, Me.ToolStripMenuItem124, Me.ToolStripMenuItem125, Me.ToolStripMenuItem126, Me.ToolStripMenuItem132, Me.ToolStripMenuItem131, Me.ToolStripMenuItem133, Me.ToolStripMenuItem118, Me.ToolStripMenuItem116, Me.ToolStripMenuItem114})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Item 2"
        '
        'ProjectToolStripMenuItem
        '
        Me.ProjectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem303, Me.ToolStripMenuItem235, Me.ToolStripMenuItem234, Me.ToolStripMenuItem304, Me.ToolStripMenuItem305, Me.ToolStripMenuItem294, Me.ToolStripMenuItem292, Me.ToolStripMenuItem290, Me.ToolStripMenuItem293, Me.ToolStripMenuItem295, Me.ToolStripMenuItem296, Me.ToolStripMenuItem297, Me.ToolStripMenuItem298, Me.ToolStripMenuItem299, Me.ToolStripMenuItem300, Me.ToolStripMenuItem301, Me.ToolStripMenuItem302, Me.ToolStripMenuItem306, Me.ToolStripMenuItem291, Me.ToolStripMenuItem289, Me.ToolStripMenuItem276, Me.ToolStripMenuItem286, Me.ToolStripMenuItem277, Me.ToolStripMenuItem275, Me.ToolStripMenuItem274, Me.ToolStripMenuItem272, Me.ToolStripMenuItem273, Me.ToolStripMenuItem278, Me.ToolStripMenuItem279, Me.ToolStripMenuItem280, Me.ToolStripMenuItem281, Me.ToolStripMenuItem282, Me.ToolStripMenuItem283, Me.ToolStripMenuItem284, Me.ToolStripMenuItem285, Me.ToolStripMenuItem287, Me.ToolStripMenuItem288, Me.ToolStripMenuItem307, Me.ToolStripMenuItem308, Me.ToolStripMenuItem309, Me.ToolStripMenuItem310, Me.ToolStripMenuItem311, Me.ToolStripMenuItem312, Me.ToolStripMenuItem313, Me.ToolStripMenuItem314, Me.ToolStripMenuItem315, Me.ToolStripMenuItem316, Me.ToolStripMenuItem317, Me.ToolStripMenuItem318, Me.ToolStripMenuItem319, Me.ToolStripMenuItem320, Me.ToolStripMenuItem321, Me.ToolStripMenuItem322, Me.ToolStripMenuItem323, Me.ToolStripMenuItem324, Me.ToolStripMenuItem325, Me.ToolStripMenuItem326, Me.ToolStripMenuItem327, Me.ToolStripMenuItem328, Me.ToolStripMenuItem329})
        Me.ProjectToolStripMenuItem.Name = "ProjectToolStripMenuItem"
        Me.ProjectToolStripMenuItem.Text = "Project"
        '
        'DataToolStripMenuItem
        '
        Me.DataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem330, Me.ToolStripMenuItem331, Me.ToolStripMenuItem332, Me.ToolStripMenuItem333, Me.ToolStripMenuItem334, Me.ToolStripMenuItem335, Me.ToolStripMenuItem336, Me.ToolStripMenuItem337, Me.ToolStripMenuItem338, Me.ToolStripMenuItem339, Me.ToolStripMenuItem340, Me.ToolStripMenuItem341, Me.ToolStripMenuItem342, Me.ToolStripMenuItem343, Me.ToolStripMenuItem344, Me.ToolStripMenuItem345, Me.ToolStripMenuItem346, Me.ToolStripMenuItem347, Me.ToolStripMenuItem348, Me.ToolStripMenuItem349, Me.ToolStripMenuItem350, Me.ToolStripMenuItem351, Me.ToolStripMenuItem352, Me.ToolStripMenuItem353, Me.ToolStripMenuItem354, Me.ToolStripMenuItem355, Me.ToolStripMenuItem356, Me.ToolStripMenuItem357, Me.ToolStripMenuItem358, Me.ToolStripMenuItem359, Me.ToolStripMenuItem360, Me.ToolStripMenuItem361, Me.ToolStripMenuItem362, Me.ToolStripMenuItem363, Me.ToolStripMenuItem364, Me.ToolStripMenuItem365, Me.ToolStripMenuItem366, Me.ToolStripMenuItem367, Me.ToolStripMenuItem368, Me.ToolStripMenuItem369, Me.ToolStripMenuItem370, Me.ToolStripMenuItem371, Me.ToolStripMenuItem372, Me.ToolStripMenuItem373, Me.ToolStripMenuItem374, Me.ToolStripMenuItem375, Me.ToolStripMenuItem376, Me.ToolStripMenuItem377, Me.ToolStripMenuItem378, Me.ToolStripMenuItem379, Me.ToolStripMenuItem380, Me.ToolStripMenuItem381, Me.ToolStripMenuItem382, Me.ToolStripMenuItem383, Me.ToolStripMenuItem384, Me.ToolStripMenuItem385, Me.ToolStripMenuItem386, Me.ToolStripMenuItem387, Me.ToolStripMenuItem388, Me.ToolStripMenuItem389, Me.ToolStripMenuItem390, Me.ToolStripMenuItem391, Me.ToolStripMenuItem392, Me.ToolStripMenuItem393, Me.ToolStripMenuItem394, Me.ToolStripMenuItem395, Me.ToolStripMenuItem396, Me.ToolStripMenuItem397, Me.ToolStripMenuItem398, Me.ToolStripMenuItem399, Me.ToolStripMenuItem400, Me.ToolStripMenuItem401, Me.ToolStripMenuItem402, Me.ToolStripMenuItem403, Me.ToolStripMenuItem404, Me.ToolStripMenuItem405, Me.ToolStripMenuItem406, Me.ToolStripMenuItem407, Me.ToolStripMenuItem408, Me.ToolStripMenuItem409, Me.ToolStripMenuItem410, Me.ToolStripMenuItem411, Me.ToolStripMenuItem412, Me.ToolStripMenuItem413, Me.ToolStripMenuItem414, Me.ToolStripMenuItem415, Me.ToolStripMenuItem416, Me.ToolStripMenuItem417, Me.ToolStripMenuItem418, Me.ToolStripMenuItem419, Me.ToolStripMenuItem420})
        Me.DataToolStripMenuItem.Name = "DataToolStripMenuItem"
        Me.DataToolStripMenuItem.Text = "Data"
        '
        'FormatToolStripMenuItem
        '
        Me.FormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem421, Me.ToolStripMenuItem422, Me.ToolStripMenuItem423, Me.ToolStripMenuItem424, Me.ToolStripMenuItem425, Me.ToolStripMenuItem426, Me.ToolStripMenuItem427, Me.ToolStripMenuItem428, Me.ToolStripMenuItem429, Me.ToolStripMenuItem430, Me.ToolStripMenuItem431, Me.ToolStripMenuItem432, Me.ToolStripMenuItem433, Me.ToolStripMenuItem434, Me.ToolStripMenuItem435, Me.ToolStripMenuItem436, Me.ToolStripMenuItem437, Me.ToolStripMenuItem438, Me.ToolStripMenuItem439, Me.ToolStripMenuItem440, Me.ToolStripMenuItem441, Me.ToolStripMenuItem442, Me.ToolStripMenuItem443, Me.ToolStripMenuItem444, Me.ToolStripMenuItem445, Me.ToolStripMenuItem446, Me.ToolStripMenuItem447, Me.ToolStripMenuItem448, Me.ToolStripMenuItem449, Me.ToolStripMenuItem450, Me.ToolStripMenuItem451, Me.ToolStripMenuItem452, Me.ToolStripMenuItem453, Me.ToolStripMenuItem454, Me.ToolStripMenuItem455, Me.ToolStripMenuItem456, Me.ToolStripMenuItem271, Me.ToolStripMenuItem269, Me.ToolStripMenuItem177, Me.ToolStripMenuItem185, Me.ToolStripMenuItem178, Me.ToolStripMenuItem176, Me.ToolStripMenuItem175, Me.ToolStripMenuItem172, Me.ToolStripMenuItem173, Me.ToolStripMenuItem179, Me.ToolStripMenuItem180, Me.ToolStripMenuItem181, Me.ToolStripMenuItem182, Me.ToolStripMenuItem183, Me.ToolStripMenuItem184, Me.ToolStripMenuItem187, Me.ToolStripMenuItem186, Me.ToolStripMenuItem188, Me.ToolStripMenuItem174, Me.ToolStripMenuItem171, Me.ToolStripMenuItem169, Me.ToolStripMenuItem141, Me.ToolStripMenuItem144, Me.ToolStripMenuItem142, Me.ToolStripMenuItem140, Me.ToolStripMenuItem138, Me.ToolStripMenuItem136, Me.ToolStripMenuItem139, Me.ToolStripMenuItem143, Me.ToolStripMenuItem146, Me.ToolStripMenuItem167, Me.ToolStripMenuItem170, Me.ToolStripMenuItem168, Me.ToolStripMenuItem149, Me.ToolStripMenuItem147, Me.ToolStripMenuItem145, Me.ToolStripMenuItem148, Me.ToolStripMenuItem150, Me.ToolStripMenuItem151, Me.ToolStripMenuItem152, Me.ToolStripMenuItem153, Me.ToolStripMenuItem154, Me.ToolStripMenuItem155, Me.ToolStripMenuItem156, Me.ToolStripMenuItem157, Me.ToolStripMenuItem158, Me.ToolStripMenuItem159, Me.ToolStripMenuItem160, Me.ToolStripMenuItem161, Me.ToolStripMenuItem162, Me.ToolStripMenuItem163, Me.ToolStripMenuItem164, Me.ToolStripMenuItem165, Me.ToolStripMenuItem166, Me.ToolStripMenuItem208})
        Me.FormatToolStripMenuItem.Name = "FormatToolStripMenuItem"
        Me.FormatToolStripMenuItem.Text = "Format"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InstallFontFilesToolStripMenuItem, Me.LogFilesToolStripMenuItem, Me.DrivesToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'WindowToolStripMenuItem
        '
        Me.WindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PINConnectionToolStripMenuItem, Me.OBDConnectionToolStripMenuItem, Me.ECUGaugesToolStripMenuItem, Me.LogScreenToolStripMenuItem, Me.ECUScanToolStripMenuItem})
        Me.WindowToolStripMenuItem.Name = "WindowToolStripMenuItem"
        Me.WindowToolStripMenuItem.Text = "Window"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HowDoIToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.HelpFavoritesToolStripMenuItem, Me.RegisterProductToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem, Me.WwwcalameocomToolStripMenuItem, Me.ReadmeToolStripMenuItem, Me.XR25ManualToolStripMenuItem, Me.InterfaceToolStripMenuItem, Me.VersionToolStripMenuItem, Me.AboutXR25PCToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HowDoIToolStripMenuItem
        '
        Me.HowDoIToolStripMenuItem.Name = "HowDoIToolStripMenuItem"
        Me.HowDoIToolStripMenuItem.Text = "How Do I"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Text = "Search"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Text = "Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Text = "Index"
        '
        'HelpFavoritesToolStripMenuItem
        '
        Me.HelpFavoritesToolStripMenuItem.Name = "HelpFavoritesToolStripMenuItem"
        Me.HelpFavoritesToolStripMenuItem.Text = "Help Favorites"
        '
        'RegisterProductToolStripMenuItem
        '
        Me.RegisterProductToolStripMenuItem.Name = "RegisterProductToolStripMenuItem"
        Me.RegisterProductToolStripMenuItem.Text = "Register Product"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check For Updates"
        '
        'AboutXR25PCToolStripMenuItem
        '
        Me.AboutXR25PCToolStripMenuItem.Name = "AboutXR25PCToolStripMenuItem"
        Me.AboutXR25PCToolStripMenuItem.Text = "About XR25 PC"
        '
        'OpenProjectToolStripMenuItem
        '
        Me.OpenProjectToolStripMenuItem.Name = "OpenProjectToolStripMenuItem"
        Me.OpenProjectToolStripMenuItem.Text = "Open Project"
        '
        'OpenFileToolStripMenuItem
        '
        Me.OpenFileToolStripMenuItem.Name = "OpenFileToolStripMenuItem"
        Me.OpenFileToolStripMenuItem.Text = "Open File"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'CloseProjectToolStripMenuItem
        '
        Me.CloseProjectToolStripMenuItem.Name = "CloseProjectToolStripMenuItem"
        Me.CloseProjectToolStripMenuItem.Text = "Close Project"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.Text = "Redo"
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'PINConnectionToolStripMenuItem
        '
        Me.PINConnectionToolStripMenuItem.Name = "PINConnectionToolStripMenuItem"
        Me.PINConnectionToolStripMenuItem.Text = "PIN Connection"
        '
        'OBDConnectionToolStripMenuItem
        '
        Me.OBDConnectionToolStripMenuItem.Name = "OBDConnectionToolStripMenuItem"
        Me.OBDConnectionToolStripMenuItem.Text = "OBD Connection"
        '
        'ECUGaugesToolStripMenuItem
        '
        Me.ECUGaugesToolStripMenuItem.Name = "ECUGaugesToolStripMenuItem"
        Me.ECUGaugesToolStripMenuItem.Text = "ECU Gauges"
        '
        'LogScreenToolStripMenuItem
        '
        Me.LogScreenToolStripMenuItem.Name = "LogScreenToolStripMenuItem"
        Me.LogScreenToolStripMenuItem.Text = "Log Screen"
        '
        'ECUScanToolStripMenuItem
        '
        Me.ECUScanToolStripMenuItem.Name = "ECUScanToolStripMenuItem"
        Me.ECUScanToolStripMenuItem.Text = "ECU Scan"
        '
        'InstallFontFilesToolStripMenuItem
        '
        Me.InstallFontFilesToolStripMenuItem.Name = "InstallFontFilesToolStripMenuItem"
        Me.InstallFontFilesToolStripMenuItem.Text = "Install Font Files"
        '
        'LogFilesToolStripMenuItem
        '
        Me.LogFilesToolStripMenuItem.Name = "LogFilesToolStripMenuItem"
        Me.LogFilesToolStripMenuItem.Text = "Log Files"
        '
        'DrivesToolStripMenuItem
        '
        Me.DrivesToolStripMenuItem.Name = "DrivesToolStripMenuItem"
        Me.DrivesToolStripMenuItem.Text = "Drives"
        '
        'WwwcalameocomToolStripMenuItem
        '
        Me.WwwcalameocomToolStripMenuItem.Name = "WwwcalameocomToolStripMenuItem"
        Me.WwwcalameocomToolStripMenuItem.Text = "www.calameo.com"
        '
        'ReadmeToolStripMenuItem
        '
        Me.ReadmeToolStripMenuItem.Name = "ReadmeToolStripMenuItem"
        Me.ReadmeToolStripMenuItem.Text = "Readme"
        '
        'XR25ManualToolStripMenuItem
        '
        Me.XR25ManualToolStripMenuItem.Name = "XR25ManualToolStripMenuItem"
        Me.XR25ManualToolStripMenuItem.Text = "XR25 Manual"
        '
        'InterfaceToolStripMenuItem
        '
        Me.InterfaceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PinRenaultFenixToolStripMenuItem, Me.PinVAGCOMToolStripMenuItem, Me.PinAdapterToolStripMenuItem})
        Me.InterfaceToolStripMenuItem.Name = "InterfaceToolStripMenuItem"
        Me.InterfaceToolStripMenuItem.Text = "Interface"
        '
        'PinRenaultFenixToolStripMenuItem
        '
        Me.PinRenaultFenixToolStripMenuItem.Name = "PinRenaultFenixToolStripMenuItem"
        Me.PinRenaultFenixToolStripMenuItem.Text = "Pin Renault Fenix"
        '
        'PinVAGCOMToolStripMenuItem
        '
        Me.PinVAGCOMToolStripMenuItem.Name = "PinVAGCOMToolStripMenuItem"
        Me.PinVAGCOMToolStripMenuItem.Text = "Pin VAGCOM"
        '
        'PinAdapterToolStripMenuItem
        '
        Me.PinAdapterToolStripMenuItem.Name = "PinAdapterToolStripMenuItem"
        Me.PinAdapterToolStripMenuItem.Text = "Pin Adapter"
        '
        'VersionToolStripMenuItem
        '
        Me.VersionToolStripMenuItem.Name = "VersionToolStripMenuItem"
        Me.VersionToolStripMenuItem.Text = "Version"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenLogFileToolStripMenuItem, Me.SaveLogFileToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Text = "Edit"
        '
        'DataToolStripMenuItem1
        '
        Me.DataToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AirconRenaultToolStripMenuItem, Me.R21ToolStripMenuItem})
        Me.DataToolStripMenuItem1.Name = "DataToolStripMenuItem1"
        Me.DataToolStripMenuItem1.Text = "Data"
        '
        'FormatToolStripMenuItem1
        '
        Me.FormatToolStripMenuItem1.Name = "FormatToolStripMenuItem1"
        Me.FormatToolStripMenuItem1.Text = "Format"
        '
        'ToolsToolStripMenuItem1
        '
        Me.ToolsToolStripMenuItem1.Name = "ToolsToolStripMenuItem1"
        Me.ToolsToolStripMenuItem1.Text = "Tools"
        '
        'WindowToolStripMenuItem1
        '
        Me.WindowToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FenixConnectionToolStripMenuItem, Me.OBDConnectionToolStripMenuItem1, Me.ECUScanToolStripMenuItem1, Me.LogToolStripMenuItem})
        Me.WindowToolStripMenuItem1.Name = "WindowToolStripMenuItem1"
        Me.WindowToolStripMenuItem1.Text = "Window"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XR25PCManualToolStripMenuItem, Me.VersionsToolStripMenuItem, Me.AboutToolStripMenuItem, Me.FenixInterfaceToolStripMenuItem, Me.OBDInterfaceToolStripMenuItem})
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'XR25PCManualToolStripMenuItem
        '
        Me.XR25PCManualToolStripMenuItem.Name = "XR25PCManualToolStripMenuItem"
        Me.XR25PCManualToolStripMenuItem.Text = "XR25 PC Manual"
        '
        'VersionsToolStripMenuItem
        '
        Me.VersionsToolStripMenuItem.Name = "VersionsToolStripMenuItem"
        Me.VersionsToolStripMenuItem.Text = "Versions"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'FenixInterfaceToolStripMenuItem
        '
        Me.FenixInterfaceToolStripMenuItem.Name = "FenixInterfaceToolStripMenuItem"
        Me.FenixInterfaceToolStripMenuItem.Text = "Fenix Interface"
        '
        'OBDInterfaceToolStripMenuItem
        '
        Me.OBDInterfaceToolStripMenuItem.Name = "OBDInterfaceToolStripMenuItem"
        Me.OBDInterfaceToolStripMenuItem.Text = "OBD Interface"
        '
        'OpenLogFileToolStripMenuItem
        '
        Me.OpenLogFileToolStripMenuItem.Name = "OpenLogFileToolStripMenuItem"
        Me.OpenLogFileToolStripMenuItem.Text = "Open Log File"
        '
        'SaveLogFileToolStripMenuItem
        '
        Me.SaveLogFileToolStripMenuItem.Name = "SaveLogFileToolStripMenuItem"
        Me.SaveLogFileToolStripMenuItem.Text = "Save Log File"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'FenixConnectionToolStripMenuItem
        '
        Me.FenixConnectionToolStripMenuItem.Name = "FenixConnectionToolStripMenuItem"
        Me.FenixConnectionToolStripMenuItem.Text = "Fenix Connection"
        '
        'OBDConnectionToolStripMenuItem1
        '
        Me.OBDConnectionToolStripMenuItem1.Name = "OBDConnectionToolStripMenuItem1"
        Me.OBDConnectionToolStripMenuItem1.Text = "OBD Connection"
        '
        'ECUScanToolStripMenuItem1
        '
        Me.ECUScanToolStripMenuItem1.Name = "ECUScanToolStripMenuItem1"
        Me.ECUScanToolStripMenuItem1.Text = "ECU Scan"
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        Me.LogToolStripMenuItem.Text = "Log"
        '
        'AirconRenaultToolStripMenuItem
        '
        Me.AirconRenaultToolStripMenuItem.Name = "AirconRenaultToolStripMenuItem"
        Me.AirconRenaultToolStripMenuItem.Text = "Aircon Renault"
        '
        'R21ToolStripMenuItem
        '
        Me.R21ToolStripMenuItem.Name = "R21ToolStripMenuItem"
        Me.R21ToolStripMenuItem.Text = "R21"
        '
        'UsernameTextBox
        '
        Me.UsernameTextBox.Location = New System.Drawing.Point(340, 53)
        Me.UsernameTextBox.Name = "UsernameTextBox"
        Me.UsernameTextBox.Size = New System.Drawing.Size(220, 21)
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Location = New System.Drawing.Point(250, 86)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(56, 15)
        Me.PasswordLabel.Text = "Password"
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.Location = New System.Drawing.Point(250, 56)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(63, 15)
        Me.UsernameLabel.Text = "User name"
        '
        'Timer4A
        '
        Me.Timer4A.Interval = 2000
        '
        'Timer5A
        '
        Me.Timer5A.Interval = 4000
        '
        'Timer11
        '
        Me.Timer11.Interval = 1000
        '
        'CheckBox_Tacho
        '
        Me.CheckBox_Tacho.AutoSize = True
        Me.CheckBox_Tacho.UseVisualStyleBackColor = True
        Me.CheckBox_Tacho.Location = New System.Drawing.Point(230, 272)
        Me.CheckBox_Tacho.Name = "CheckBox_Tacho"
        Me.CheckBox_Tacho.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox_Tacho.Text = "Tacho"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn1.Width = 100
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn2.Width = 300
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn3.Width = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn4.Width = 100
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn5.Width = 100
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn6.Width = 300
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn7.Width = 100
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn8.Width = 100
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn13.Width = 100
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn14.Width = 300
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn15.Width = 100
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn16.Width = 100
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Code"
        Me.Column3.Width = 100
        Me.Column3.Name = "Column3"
        '
        'Column1
        '
        Me.Column1.HeaderText = "Description"
        Me.Column1.Width = 300
        Me.Column1.Name = "Column1"
        '
        'Column7
        '
        Me.Column7.HeaderText = "Value"
        Me.Column7.Width = 100
        Me.Column7.Name = "Column7"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Unit"
        Me.Column2.Width = 100
        Me.Column2.Name = "Column2"
        '
        'Grid_Fenix
        '
        Me.Grid_Fenix.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_Fenix.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_Fenix.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32})
        Me.Grid_Fenix.Location = New System.Drawing.Point(3, 3)
        Me.Grid_Fenix.Name = "Grid_Fenix"
        Me.Grid_Fenix.Size = New System.Drawing.Size(200, 200)
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn29.Width = 100
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn30.Width = 300
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn31.Width = 100
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn32.Width = 100
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        '
        'Button_cont
        '
        Me.Button_cont.UseVisualStyleBackColor = True
        Me.Button_cont.Location = New System.Drawing.Point(490, 270)
        Me.Button_cont.Name = "Button_cont"
        Me.Button_cont.Size = New System.Drawing.Size(70, 23)
        Me.Button_cont.Text = "Continue"
        '
        'Grid_fenix_ID
        '
        Me.Grid_fenix_ID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_fenix_ID.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_fenix_ID.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.Grid_fenix_ID.Location = New System.Drawing.Point(3, 3)
        Me.Grid_fenix_ID.Name = "Grid_fenix_ID"
        Me.Grid_fenix_ID.Size = New System.Drawing.Size(200, 200)
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn9.Width = 100
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn10.Width = 300
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn11.Width = 100
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn12.Width = 100
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn17.Width = 100
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn18.Width = 300
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn19.Width = 100
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "Choice"
        Me.DataGridViewTextBoxColumn20.Width = 100
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'Output
        '
        Me.Output.HeaderText = "Output"
        Me.Output.Width = 100
        Me.Output.Text = "Output"
        Me.Output.UseColumnTextForButtonValue = True
        Me.Output.Name = "Output"
        '
        'Laguna1SafraneToolStripMenuItem
        '
        Me.Laguna1SafraneToolStripMenuItem.Name = "Laguna1SafraneToolStripMenuItem"
        Me.Laguna1SafraneToolStripMenuItem.Text = "Laguna 1 Safrane"
        '
        'Megane1ToolStripMenuItem
        '
        Me.Megane1ToolStripMenuItem.Name = "Megane1ToolStripMenuItem"
        Me.Megane1ToolStripMenuItem.Text = "Megane 1"
        '
        'ABSToolStripMenuItem
        '
        Me.ABSToolStripMenuItem.Name = "ABSToolStripMenuItem"
        Me.ABSToolStripMenuItem.Text = "ABS"
        '
        'AirbagToolStripMenuItem
        '
        Me.AirbagToolStripMenuItem.Name = "AirbagToolStripMenuItem"
        Me.AirbagToolStripMenuItem.Text = "Airbag"
        '
        'GearboxToolStripMenuItem
        '
        Me.GearboxToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DPOToolStripMenuItem, Me.LMToolStripMenuItem, Me.Safrane17ToolStripMenuItem, Me.R25ToolStripMenuItem, Me.Megane149ToolStripMenuItem, Me.AisinWarnerToolStripMenuItem})
        Me.GearboxToolStripMenuItem.Name = "GearboxToolStripMenuItem"
        Me.GearboxToolStripMenuItem.Text = "Gearbox"
        '
        'DPOToolStripMenuItem
        '
        Me.DPOToolStripMenuItem.Name = "DPOToolStripMenuItem"
        Me.DPOToolStripMenuItem.Text = "DPO"
        '
        'LMToolStripMenuItem
        '
        Me.LMToolStripMenuItem.Name = "LMToolStripMenuItem"
        Me.LMToolStripMenuItem.Text = "LM"
        '
        'Safrane17ToolStripMenuItem
        '
        Me.Safrane17ToolStripMenuItem.Name = "Safrane17ToolStripMenuItem"
        Me.Safrane17ToolStripMenuItem.Text = "Safrane 17"
        '
        'R25ToolStripMenuItem
        '
        Me.R25ToolStripMenuItem.Name = "R25ToolStripMenuItem"
        Me.R25ToolStripMenuItem.Text = "R25"
        '
        'Megane149ToolStripMenuItem
        '
        Me.Megane149ToolStripMenuItem.Name = "Megane149ToolStripMenuItem"
        Me.Megane149ToolStripMenuItem.Text = "Megane 149"
        '
        'AisinWarnerToolStripMenuItem
        '
        Me.AisinWarnerToolStripMenuItem.Name = "AisinWarnerToolStripMenuItem"
        Me.AisinWarnerToolStripMenuItem.Text = "Aisin Warner"
        '
        'EngineToolStripMenuItem
        '
        Me.EngineToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Megane1ToolStripMenuItem1, Me.R21ToolStripMenuItem1, Me.R25ToolStripMenuItem1, Me.Laguna1ToolStripMenuItem, Me.Megane1ToolStripMenuItem2, Me.Espace1ToolStripMenuItem, Me.Espace2ToolStripMenuItem})
        Me.EngineToolStripMenuItem.Name = "EngineToolStripMenuItem"
        Me.EngineToolStripMenuItem.Text = "Engine"
        '
        'Megane1ToolStripMenuItem1
        '
        Me.Megane1ToolStripMenuItem1.Name = "Megane1ToolStripMenuItem1"
        Me.Megane1ToolStripMenuItem1.Text = "Megane 1"
        '
        'R21ToolStripMenuItem1
        '
        Me.R21ToolStripMenuItem1.Name = "R21ToolStripMenuItem1"
        Me.R21ToolStripMenuItem1.Text = "R21"
        '
        'R25ToolStripMenuItem1
        '
        Me.R25ToolStripMenuItem1.Name = "R25ToolStripMenuItem1"
        Me.R25ToolStripMenuItem1.Text = "R25"
        '
        'Laguna1ToolStripMenuItem
        '
        Me.Laguna1ToolStripMenuItem.Name = "Laguna1ToolStripMenuItem"
        Me.Laguna1ToolStripMenuItem.Text = "Laguna 1"
        '
        'Megane1ToolStripMenuItem2
        '
        Me.Megane1ToolStripMenuItem2.Name = "Megane1ToolStripMenuItem2"
        Me.Megane1ToolStripMenuItem2.Text = "Megane 1"
        '
        'Espace1ToolStripMenuItem
        '
        Me.Espace1ToolStripMenuItem.Name = "Espace1ToolStripMenuItem"
        Me.Espace1ToolStripMenuItem.Text = "Espace 1"
        '
        'Espace2ToolStripMenuItem
        '
        Me.Espace2ToolStripMenuItem.Name = "Espace2ToolStripMenuItem"
        Me.Espace2ToolStripMenuItem.Text = "Espace 2"
        '
        'SeatsToolStripMenuItem
        '
        Me.SeatsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.R21ToolStripMenuItem2, Me.R25ToolStripMenuItem2, Me.LagunaToolStripMenuItem, Me.SafraneToolStripMenuItem, Me.ShoToolStripMenuItem, Me.Clio122ToolStripMenuItem, Me.Megane127Fenix5ToolStripMenuItem})
        Me.SeatsToolStripMenuItem.Name = "SeatsToolStripMenuItem"
        Me.SeatsToolStripMenuItem.Text = "Seats"
        '
        'R21ToolStripMenuItem2
        '
        Me.R21ToolStripMenuItem2.Name = "R21ToolStripMenuItem2"
        Me.R21ToolStripMenuItem2.Text = "R21"
        '
        'R25ToolStripMenuItem2
        '
        Me.R25ToolStripMenuItem2.Name = "R25ToolStripMenuItem2"
        Me.R25ToolStripMenuItem2.Text = "R25"
        '
        'LagunaToolStripMenuItem
        '
        Me.LagunaToolStripMenuItem.Name = "LagunaToolStripMenuItem"
        Me.LagunaToolStripMenuItem.Text = "Laguna"
        '
        'SafraneToolStripMenuItem
        '
        Me.SafraneToolStripMenuItem.Name = "SafraneToolStripMenuItem"
        Me.SafraneToolStripMenuItem.Text = "Safrane"
        '
        'ShoToolStripMenuItem
        '
        Me.ShoToolStripMenuItem.Name = "ShoToolStripMenuItem"
        Me.ShoToolStripMenuItem.Text = "Sho"
        '
        'Clio122ToolStripMenuItem
        '
        Me.Clio122ToolStripMenuItem.Name = "Clio122ToolStripMenuItem"
        Me.Clio122ToolStripMenuItem.Text = "Clio 122"
        '
        'Megane127Fenix5ToolStripMenuItem
        '
        Me.Megane127Fenix5ToolStripMenuItem.Name = "Megane127Fenix5ToolStripMenuItem"
        Me.Megane127Fenix5ToolStripMenuItem.Text = "Megane 127 Fenix 5"
        '
        'IntrumentPanelToolStripMenuItem
        '
        Me.IntrumentPanelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SafraneX5432ToolStripMenuItem, Me.Laguna1X5632ToolStripMenuItem, Me.Laguna1ToolStripMenuItem1, Me.ToolStripMenuItem4, Me.Master36BoschToolStripMenuItem})
        Me.IntrumentPanelToolStripMenuItem.Name = "IntrumentPanelToolStripMenuItem"
        Me.IntrumentPanelToolStripMenuItem.Text = "Intrument Panel"
        '
        'SafraneX5432ToolStripMenuItem
        '
        Me.SafraneX5432ToolStripMenuItem.Name = "SafraneX5432ToolStripMenuItem"
        Me.SafraneX5432ToolStripMenuItem.Text = "Safrane X5432"
        '
        'Laguna1X5632ToolStripMenuItem
        '
        Me.Laguna1X5632ToolStripMenuItem.Name = "Laguna1X5632ToolStripMenuItem"
        Me.Laguna1X5632ToolStripMenuItem.Text = "Laguna 1 X5632"
        '
        'Laguna1ToolStripMenuItem1
        '
        Me.Laguna1ToolStripMenuItem1.Name = "Laguna1ToolStripMenuItem1"
        Me.Laguna1ToolStripMenuItem1.Text = "Laguna 1"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Item 4"
        '
        'Master36BoschToolStripMenuItem
        '
        Me.Master36BoschToolStripMenuItem.Name = "Master36BoschToolStripMenuItem"
        Me.Master36BoschToolStripMenuItem.Text = "Master 36 Bosch"
        '
        'SteeringToolStripMenuItem
        '
        Me.SteeringToolStripMenuItem.Name = "SteeringToolStripMenuItem"
        Me.SteeringToolStripMenuItem.Text = "Steering"
        '
        'ImmobiliserToolStripMenuItem
        '
        Me.ImmobiliserToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SafraneX5413ToolStripMenuItem, Me.A4114ToolStripMenuItem, Me.EspaceX6655ToolStripMenuItem, Me.Renault25X298VDOToolStripMenuItem, Me.Renault25X299ToolStripMenuItem, Me.Laguna1ToolStripMenuItem2, Me.Renault53FenixToolStripMenuItem, Me.Renault93FenixToolStripMenuItem, Me.Renault113FenixToolStripMenuItem, Me.Renault193FenixToolStripMenuItem, Me.Renault213FenixToolStripMenuItem, Me.Renault253FenixToolStripMenuItem, Me.Espace13FenixToolStripMenuItem, Me.Espace23FenixToolStripMenuItem, Me.M24ToolStripMenuItem, Me.Laguna1X5619ToolStripMenuItem, Me.ClioToolStripMenuItem, Me.Express3FenixToolStripMenuItem, Me.Renault219ToolStripMenuItem})
        Me.ImmobiliserToolStripMenuItem.Name = "ImmobiliserToolStripMenuItem"
        Me.ImmobiliserToolStripMenuItem.Text = "Immobiliser"
        '
        'SafraneX5413ToolStripMenuItem
        '
        Me.SafraneX5413ToolStripMenuItem.Name = "SafraneX5413ToolStripMenuItem"
        Me.SafraneX5413ToolStripMenuItem.Text = "Safrane X5413"
        '
        'A4114ToolStripMenuItem
        '
        Me.A4114ToolStripMenuItem.Name = "A4114ToolStripMenuItem"
        Me.A4114ToolStripMenuItem.Text = "A4114"
        '
        'EspaceX6655ToolStripMenuItem
        '
        Me.EspaceX6655ToolStripMenuItem.Name = "EspaceX6655ToolStripMenuItem"
        Me.EspaceX6655ToolStripMenuItem.Text = "Espace X6655"
        '
        'Renault25X298VDOToolStripMenuItem
        '
        Me.Renault25X298VDOToolStripMenuItem.Name = "Renault25X298VDOToolStripMenuItem"
        Me.Renault25X298VDOToolStripMenuItem.Text = "Renault 25 X298 VDO"
        '
        'Renault25X299ToolStripMenuItem
        '
        Me.Renault25X299ToolStripMenuItem.Name = "Renault25X299ToolStripMenuItem"
        Me.Renault25X299ToolStripMenuItem.Text = "Renault 25 X299"
        '
        'Laguna1ToolStripMenuItem2
        '
        Me.Laguna1ToolStripMenuItem2.Name = "Laguna1ToolStripMenuItem2"
        Me.Laguna1ToolStripMenuItem2.Text = "Laguna 1"
        '
        'Renault53FenixToolStripMenuItem
        '
        Me.Renault53FenixToolStripMenuItem.Name = "Renault53FenixToolStripMenuItem"
        Me.Renault53FenixToolStripMenuItem.Text = "Renault 53 Fenix"
        '
        'Renault93FenixToolStripMenuItem
        '
        Me.Renault93FenixToolStripMenuItem.Name = "Renault93FenixToolStripMenuItem"
        Me.Renault93FenixToolStripMenuItem.Text = "Renault 93 Fenix"
        '
        'Renault113FenixToolStripMenuItem
        '
        Me.Renault113FenixToolStripMenuItem.Name = "Renault113FenixToolStripMenuItem"
        Me.Renault113FenixToolStripMenuItem.Text = "Renault 113 Fenix"
        '
        'Renault193FenixToolStripMenuItem
        '
        Me.Renault193FenixToolStripMenuItem.Name = "Renault193FenixToolStripMenuItem"
        Me.Renault193FenixToolStripMenuItem.Text = "Renault 193 Fenix"
        '
        'Renault213FenixToolStripMenuItem
        '
        Me.Renault213FenixToolStripMenuItem.Name = "Renault213FenixToolStripMenuItem"
        Me.Renault213FenixToolStripMenuItem.Text = "Renault 213 Fenix"
        '
        'Renault253FenixToolStripMenuItem
        '
        Me.Renault253FenixToolStripMenuItem.Name = "Renault253FenixToolStripMenuItem"
        Me.Renault253FenixToolStripMenuItem.Text = "Renault 253 Fenix"
        '
        'Espace13FenixToolStripMenuItem
        '
        Me.Espace13FenixToolStripMenuItem.Name = "Espace13FenixToolStripMenuItem"
        Me.Espace13FenixToolStripMenuItem.Text = "Espace 13 Fenix"
        '
        'Espace23FenixToolStripMenuItem
        '
        Me.Espace23FenixToolStripMenuItem.Name = "Espace23FenixToolStripMenuItem"
        Me.Espace23FenixToolStripMenuItem.Text = "Espace 23 Fenix"
        '
        'M24ToolStripMenuItem
        '
        Me.M24ToolStripMenuItem.Name = "M24ToolStripMenuItem"
        Me.M24ToolStripMenuItem.Text = "M24"
        '
        'Laguna1X5619ToolStripMenuItem
        '
        Me.Laguna1X5619ToolStripMenuItem.Name = "Laguna1X5619ToolStripMenuItem"
        Me.Laguna1X5619ToolStripMenuItem.Text = "Laguna 1 X5619"
        '
        'ClioToolStripMenuItem
        '
        Me.ClioToolStripMenuItem.Name = "ClioToolStripMenuItem"
        Me.ClioToolStripMenuItem.Text = "Clio"
        '
        'Express3FenixToolStripMenuItem
        '
        Me.Express3FenixToolStripMenuItem.Name = "Express3FenixToolStripMenuItem"
        Me.Express3FenixToolStripMenuItem.Text = "Express 3 Fenix"
        '
        'Renault219ToolStripMenuItem
        '
        Me.Renault219ToolStripMenuItem.Name = "Renault219ToolStripMenuItem"
        Me.Renault219ToolStripMenuItem.Text = "Renault 219"
        '
        'LightsToolStripMenuItem
        '
        Me.LightsToolStripMenuItem.Name = "LightsToolStripMenuItem"
        Me.LightsToolStripMenuItem.Text = "Lights"
        '
        'ParkingBrakeToolStripMenuItem
        '
        Me.ParkingBrakeToolStripMenuItem.Name = "ParkingBrakeToolStripMenuItem"
        Me.ParkingBrakeToolStripMenuItem.Text = "Parking Brake"
        '
        'SpeedControllerToolStripMenuItem
        '
        Me.SpeedControllerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Renault212ToolStripMenuItem, Me.Renault252ToolStripMenuItem, Me.Laguna111BoscToolStripMenuItem, Me.Safrane18ToolStripMenuItem})
        Me.SpeedControllerToolStripMenuItem.Name = "SpeedControllerToolStripMenuItem"
        Me.SpeedControllerToolStripMenuItem.Text = "Speed Controller"
        '
        'Renault212ToolStripMenuItem
        '
        Me.Renault212ToolStripMenuItem.Name = "Renault212ToolStripMenuItem"
        Me.Renault212ToolStripMenuItem.Text = "Renault 212"
        '
        'Renault252ToolStripMenuItem
        '
        Me.Renault252ToolStripMenuItem.Name = "Renault252ToolStripMenuItem"
        Me.Renault252ToolStripMenuItem.Text = "Renault 252"
        '
        'Laguna111BoscToolStripMenuItem
        '
        Me.Laguna111BoscToolStripMenuItem.Name = "Laguna111BoscToolStripMenuItem"
        Me.Laguna111BoscToolStripMenuItem.Text = "Laguna 111 Bosc"
        '
        'Safrane18ToolStripMenuItem
        '
        Me.Safrane18ToolStripMenuItem.Name = "Safrane18ToolStripMenuItem"
        Me.Safrane18ToolStripMenuItem.Text = "Safrane 18"
        '
        'SpeechControllerToolStripMenuItem
        '
        Me.SpeechControllerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Safrane20ToolStripMenuItem})
        Me.SpeechControllerToolStripMenuItem.Name = "SpeechControllerToolStripMenuItem"
        Me.SpeechControllerToolStripMenuItem.Text = "Speech Controller"
        '
        'Safrane20ToolStripMenuItem
        '
        Me.Safrane20ToolStripMenuItem.Name = "Safrane20ToolStripMenuItem"
        Me.Safrane20ToolStripMenuItem.Text = "Safrane 20"
        '
        'TelephoneToolStripMenuItem
        '
        Me.TelephoneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Safrane21ToolStripMenuItem, Me.SafraneBiTToolStripMenuItem, Me.TevesToolStripMenuItem, Me.TevesToolStripMenuItem1, Me.M26ToolStripMenuItem, Me.A4235ToolStripMenuItem, Me.Megane137ToolStripMenuItem, Me.Megane138ToolStripMenuItem, Me.Laguna139ToolStripMenuItem, Me.Laguna13FenixToolStripMenuItem})
        Me.TelephoneToolStripMenuItem.Name = "TelephoneToolStripMenuItem"
        Me.TelephoneToolStripMenuItem.Text = "Telephone"
        '
        'Safrane21ToolStripMenuItem
        '
        Me.Safrane21ToolStripMenuItem.Name = "Safrane21ToolStripMenuItem"
        Me.Safrane21ToolStripMenuItem.Text = "Safrane 21"
        '
        'SafraneBiTToolStripMenuItem
        '
        Me.SafraneBiTToolStripMenuItem.Name = "SafraneBiTToolStripMenuItem"
        Me.SafraneBiTToolStripMenuItem.Text = "Safrane Bi T"
        '
        'TevesToolStripMenuItem
        '
        Me.TevesToolStripMenuItem.Name = "TevesToolStripMenuItem"
        Me.TevesToolStripMenuItem.Text = "Teves"
        '
        'TevesToolStripMenuItem1
        '
        Me.TevesToolStripMenuItem1.Name = "TevesToolStripMenuItem1"
        Me.TevesToolStripMenuItem1.Text = "Teves"
        '
        'M26ToolStripMenuItem
        '
        Me.M26ToolStripMenuItem.Name = "M26ToolStripMenuItem"
        Me.M26ToolStripMenuItem.Text = "M26"
        '
        'A4235ToolStripMenuItem
        '
        Me.A4235ToolStripMenuItem.Name = "A4235ToolStripMenuItem"
        Me.A4235ToolStripMenuItem.Text = "A4235"
        '
        'Megane137ToolStripMenuItem
        '
        Me.Megane137ToolStripMenuItem.Name = "Megane137ToolStripMenuItem"
        Me.Megane137ToolStripMenuItem.Text = "Megane 137"
        '
        'Megane138ToolStripMenuItem
        '
        Me.Megane138ToolStripMenuItem.Name = "Megane138ToolStripMenuItem"
        Me.Megane138ToolStripMenuItem.Text = "Megane 138"
        '
        'Laguna139ToolStripMenuItem
        '
        Me.Laguna139ToolStripMenuItem.Name = "Laguna139ToolStripMenuItem"
        Me.Laguna139ToolStripMenuItem.Text = "Laguna 139"
        '
        'Laguna13FenixToolStripMenuItem
        '
        Me.Laguna13FenixToolStripMenuItem.Name = "Laguna13FenixToolStripMenuItem"
        Me.Laguna13FenixToolStripMenuItem.Text = "Laguna 13 Fenix"
        '
        'EVEToolStripMenuItem
        '
        Me.EVEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Clio140ToolStripMenuItem, Me.Clio141ToolStripMenuItem})
        Me.EVEToolStripMenuItem.Name = "EVEToolStripMenuItem"
        Me.EVEToolStripMenuItem.Text = "EVE"
        '
        'Clio140ToolStripMenuItem
        '
        Me.Clio140ToolStripMenuItem.Name = "Clio140ToolStripMenuItem"
        Me.Clio140ToolStripMenuItem.Text = "Clio 140"
        '
        'Clio141ToolStripMenuItem
        '
        Me.Clio141ToolStripMenuItem.Name = "Clio141ToolStripMenuItem"
        Me.Clio141ToolStripMenuItem.Text = "Clio 141"
        '
        'AutomaticClutchToolStripMenuItem
        '
        Me.AutomaticClutchToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Twingo46ToolStripMenuItem, Me.Megane148AutolivToolStripMenuItem, Me.ToolStripMenuItem5, Me.Safrane54ToolStripMenuItem, Me.ToolStripMenuItem6})
        Me.AutomaticClutchToolStripMenuItem.Name = "AutomaticClutchToolStripMenuItem"
        Me.AutomaticClutchToolStripMenuItem.Text = "Automatic Clutch"
        '
        'Twingo46ToolStripMenuItem
        '
        Me.Twingo46ToolStripMenuItem.Name = "Twingo46ToolStripMenuItem"
        Me.Twingo46ToolStripMenuItem.Text = "Twingo 46"
        '
        'Megane148AutolivToolStripMenuItem
        '
        Me.Megane148AutolivToolStripMenuItem.Name = "Megane148AutolivToolStripMenuItem"
        Me.Megane148AutolivToolStripMenuItem.Text = "Megane 148 Autoliv"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "Item 5"
        '
        'Safrane54ToolStripMenuItem
        '
        Me.Safrane54ToolStripMenuItem.Name = "Safrane54ToolStripMenuItem"
        Me.Safrane54ToolStripMenuItem.Text = "Safrane 54"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "Item 6"
        '
        'GaugesToolStripMenuItem
        '
        Me.GaugesToolStripMenuItem.Name = "GaugesToolStripMenuItem"
        Me.GaugesToolStripMenuItem.Text = "Gauges"
        '
        'UCHToolStripMenuItem
        '
        Me.UCHToolStripMenuItem.Name = "UCHToolStripMenuItem"
        Me.UCHToolStripMenuItem.Text = "UCH"
        '
        'LPGToolStripMenuItem
        '
        Me.LPGToolStripMenuItem.Name = "LPGToolStripMenuItem"
        Me.LPGToolStripMenuItem.Text = "LPG"
        '
        'NavigationToolStripMenuItem
        '
        Me.NavigationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Laguna1SafraneToolStripMenuItem, Me.Megane1ToolStripMenuItem, Me.ABSToolStripMenuItem, Me.AirbagToolStripMenuItem, Me.GearboxToolStripMenuItem, Me.EngineToolStripMenuItem, Me.SeatsToolStripMenuItem, Me.IntrumentPanelToolStripMenuItem, Me.SteeringToolStripMenuItem, Me.ImmobiliserToolStripMenuItem, Me.LightsToolStripMenuItem, Me.ParkingBrakeToolStripMenuItem, Me.SpeedControllerToolStripMenuItem, Me.SpeechControllerToolStripMenuItem, Me.TelephoneToolStripMenuItem, Me.EVEToolStripMenuItem, Me.AutomaticClutchToolStripMenuItem, Me.GaugesToolStripMenuItem, Me.UCHToolStripMenuItem, Me.LPGToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem19})
        Me.NavigationToolStripMenuItem.Name = "NavigationToolStripMenuItem"
        Me.NavigationToolStripMenuItem.Text = "Navigation"
        '
        'FileToolStripMenuItem2
        '
        Me.FileToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem1, Me.ExitToolStripMenuItem2})
        Me.FileToolStripMenuItem2.Name = "FileToolStripMenuItem2"
        Me.FileToolStripMenuItem2.Text = "File"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Text = "Save"
        '
        'ExitToolStripMenuItem2
        '
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Text = "Exit"
        '
        'DataToolStripMenuItem2
        '
        Me.DataToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.A1OxygenSensorToolStripMenuItem, Me.BVAMBMJToolStripMenuItem, Me.SpeedControllerToolStripMenuItem1, Me.EngineECUFenixToolStripMenuItem, Me.ToolStripMenuItem7, Me.AirconToolStripMenuItem, Me.VDOSusoToolStripMenuItem, Me.SteeringControlToolStripMenuItem, Me.ABSBosch4x2ToolStripMenuItem, Me.ABSBosch4x4ToolStripMenuItem, Me.EngineECU4inj50OctetToolStripMenuItem, Me.BVAA41ToolStripMenuItem, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.SuspensionToolStripMenuItem, Me.SteeringControToolStripMenuItem, Me.TalkingModuleToolStripMenuItem, Me.Fiche2140ToolStripMenuItem, Me.Fiche4163ToolStripMenuItem, Me.FicheIVToolStripMenuItem})
        Me.DataToolStripMenuItem2.Name = "DataToolStripMenuItem2"
        Me.DataToolStripMenuItem2.Text = "Data"
        '
        'A1OxygenSensorToolStripMenuItem
        '
        Me.A1OxygenSensorToolStripMenuItem.Name = "A1OxygenSensorToolStripMenuItem"
        Me.A1OxygenSensorToolStripMenuItem.Text = "A1 Oxygen Sensor"
        '
        'BVAMBMJToolStripMenuItem
        '
        Me.BVAMBMJToolStripMenuItem.Name = "BVAMBMJToolStripMenuItem"
        Me.BVAMBMJToolStripMenuItem.Text = "BVAMBMJ"
        '
        'SpeedControllerToolStripMenuItem1
        '
        Me.SpeedControllerToolStripMenuItem1.Name = "SpeedControllerToolStripMenuItem1"
        Me.SpeedControllerToolStripMenuItem1.Text = "Speed Controller"
        '
        'EngineECUFenixToolStripMenuItem
        '
        Me.EngineECUFenixToolStripMenuItem.Name = "EngineECUFenixToolStripMenuItem"
        Me.EngineECUFenixToolStripMenuItem.Text = "Engine ECU Fenix"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Text = "Fiche 5"
        '
        'Fiche2140ToolStripMenuItem
        '
        Me.Fiche2140ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RadioTelephoneToolStripMenuItem, Me.EngineECUACDelcoToolStripMenuItem, Me.BVAMToolStripMenuItem, Me.ToolStripMenuItem10, Me.EngineECUSafraneBiturboToolStripMenuItem, Me.BVAMToolStripMenuItem1, Me.EngineECUSiriusFenix5ToolStripMenuItem, Me.EngineECUFenixToolStripMenuItem1, Me.AirconToolStripMenuItem1, Me.ABSTevesToolStripMenuItem, Me.InstrumentPanelToolStripMenuItem, Me.ABSTevesX06ToolStripMenuItem, Me.EngineECUDieselSagemToolStripMenuItem, Me.BVAA42ToolStripMenuItem, Me.EngineECUBoschDieselMasterS9UToolStripMenuItem, Me.SteeringControlToolStripMenuItem1, Me.ImmobiliserToolStripMenuItem1, Me.ImmobileserToolStripMenuItem, Me.ElectricVehiculeToolStripMenuItem})
        Me.Fiche2140ToolStripMenuItem.Name = "Fiche2140ToolStripMenuItem"
        Me.Fiche2140ToolStripMenuItem.Text = "Fiche 21-40"
        '
        'Fiche4163ToolStripMenuItem
        '
        Me.Fiche4163ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ElectricVehiculeChargerToolStripMenuItem, Me.EngineECULucasDieselToolStripMenuItem, Me.BVAAisinWarnerToolStripMenuItem, Me.UCHToolStripMenuItem1, Me.AutomaticClutchToolStripMenuItem1, Me.EngineECUToolStripMenuItem, Me.AirbagToolStripMenuItem1, Me.AirbagToolStripMenuItem2, Me.EngineECUDieselToolStripMenuItem, Me.UltrasonicAlarmToolStripMenuItem, Me.ABSBoschToolStripMenuItem, Me.HeadlightToolStripMenuItem, Me.InstrumentPanelJ66ToolStripMenuItem, Me.ImmobiliserToolStripMenuItem2, Me.MultitimingRelayToolStripMenuItem, Me.SpeedControlToolStripMenuItem, Me.CabrioToolStripMenuItem, Me.EngineECUDieselToolStripMenuItem1, Me.AirconToolStripMenuItem2, Me.BVALMOToolStripMenuItem, Me.BVADPOToolStripMenuItem})
        Me.Fiche4163ToolStripMenuItem.Name = "Fiche4163ToolStripMenuItem"
        Me.Fiche4163ToolStripMenuItem.Text = "Fiche 41-63"
        '
        'AirconToolStripMenuItem
        '
        Me.AirconToolStripMenuItem.Name = "AirconToolStripMenuItem"
        Me.AirconToolStripMenuItem.Text = "Aircon"
        '
        'VDOSusoToolStripMenuItem
        '
        Me.VDOSusoToolStripMenuItem.Name = "VDOSusoToolStripMenuItem"
        Me.VDOSusoToolStripMenuItem.Text = "VDO Suso"
        '
        'SteeringControlToolStripMenuItem
        '
        Me.SteeringControlToolStripMenuItem.Name = "SteeringControlToolStripMenuItem"
        Me.SteeringControlToolStripMenuItem.Text = "Steering Control"
        '
        'ABSBosch4x2ToolStripMenuItem
        '
        Me.ABSBosch4x2ToolStripMenuItem.Name = "ABSBosch4x2ToolStripMenuItem"
        Me.ABSBosch4x2ToolStripMenuItem.Text = "ABS Bosch 4x2"
        '
        'ABSBosch4x4ToolStripMenuItem
        '
        Me.ABSBosch4x4ToolStripMenuItem.Name = "ABSBosch4x4ToolStripMenuItem"
        Me.ABSBosch4x4ToolStripMenuItem.Text = "ABS Bosch 4x4"
        '
        'EngineECU4inj50OctetToolStripMenuItem
        '
        Me.EngineECU4inj50OctetToolStripMenuItem.Name = "EngineECU4inj50OctetToolStripMenuItem"
        Me.EngineECU4inj50OctetToolStripMenuItem.Text = "Engine ECU 4inj 50 Octet"
        '
        'BVAA41ToolStripMenuItem
        '
        Me.BVAA41ToolStripMenuItem.Name = "BVAA41ToolStripMenuItem"
        Me.BVAA41ToolStripMenuItem.Text = "BVAA41"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "Fiche 16"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Text = "Fiche 17"
        '
        'SuspensionToolStripMenuItem
        '
        Me.SuspensionToolStripMenuItem.Name = "SuspensionToolStripMenuItem"
        Me.SuspensionToolStripMenuItem.Text = "Suspension"
        '
        'SteeringControToolStripMenuItem
        '
        Me.SteeringControToolStripMenuItem.Name = "SteeringControToolStripMenuItem"
        Me.SteeringControToolStripMenuItem.Text = "Steering Contro"
        '
        'TalkingModuleToolStripMenuItem
        '
        Me.TalkingModuleToolStripMenuItem.Name = "TalkingModuleToolStripMenuItem"
        Me.TalkingModuleToolStripMenuItem.Text = "Talking Module"
        '
        'RadioTelephoneToolStripMenuItem
        '
        Me.RadioTelephoneToolStripMenuItem.Name = "RadioTelephoneToolStripMenuItem"
        Me.RadioTelephoneToolStripMenuItem.Text = "Radio Telephone"
        '
        'EngineECUACDelcoToolStripMenuItem
        '
        Me.EngineECUACDelcoToolStripMenuItem.Name = "EngineECUACDelcoToolStripMenuItem"
        Me.EngineECUACDelcoToolStripMenuItem.Text = "Engine ECU AC Delco"
        '
        'BVAMToolStripMenuItem
        '
        Me.BVAMToolStripMenuItem.Name = "BVAMToolStripMenuItem"
        Me.BVAMToolStripMenuItem.Text = "BVAM"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Text = "Fiche 24"
        '
        'EngineECUSafraneBiturboToolStripMenuItem
        '
        Me.EngineECUSafraneBiturboToolStripMenuItem.Name = "EngineECUSafraneBiturboToolStripMenuItem"
        Me.EngineECUSafraneBiturboToolStripMenuItem.Text = "Engine ECU Safrane Biturbo"
        '
        'BVAMToolStripMenuItem1
        '
        Me.BVAMToolStripMenuItem1.Name = "BVAMToolStripMenuItem1"
        Me.BVAMToolStripMenuItem1.Text = "BVAM"
        '
        'EngineECUSiriusFenix5ToolStripMenuItem
        '
        Me.EngineECUSiriusFenix5ToolStripMenuItem.Name = "EngineECUSiriusFenix5ToolStripMenuItem"
        Me.EngineECUSiriusFenix5ToolStripMenuItem.Text = "Engine ECU Sirius Fenix 5"
        '
        'EngineECUFenixToolStripMenuItem1
        '
        Me.EngineECUFenixToolStripMenuItem1.Name = "EngineECUFenixToolStripMenuItem1"
        Me.EngineECUFenixToolStripMenuItem1.Text = "Engine ECU Fenix"
        '
        'AirconToolStripMenuItem1
        '
        Me.AirconToolStripMenuItem1.Name = "AirconToolStripMenuItem1"
        Me.AirconToolStripMenuItem1.Text = "Aircon"
        '
        'ABSTevesToolStripMenuItem
        '
        Me.ABSTevesToolStripMenuItem.Name = "ABSTevesToolStripMenuItem"
        Me.ABSTevesToolStripMenuItem.Text = "ABS Teves"
        '
        'InstrumentPanelToolStripMenuItem
        '
        Me.InstrumentPanelToolStripMenuItem.Name = "InstrumentPanelToolStripMenuItem"
        Me.InstrumentPanelToolStripMenuItem.Text = "Instrument Panel"
        '
        'ABSTevesX06ToolStripMenuItem
        '
        Me.ABSTevesX06ToolStripMenuItem.Name = "ABSTevesX06ToolStripMenuItem"
        Me.ABSTevesX06ToolStripMenuItem.Text = "ABS Teves X06"
        '
        'EngineECUDieselSagemToolStripMenuItem
        '
        Me.EngineECUDieselSagemToolStripMenuItem.Name = "EngineECUDieselSagemToolStripMenuItem"
        Me.EngineECUDieselSagemToolStripMenuItem.Text = "Engine ECU Diesel Sagem"
        '
        'BVAA42ToolStripMenuItem
        '
        Me.BVAA42ToolStripMenuItem.Name = "BVAA42ToolStripMenuItem"
        Me.BVAA42ToolStripMenuItem.Text = "BVAA42"
        '
        'EngineECUBoschDieselMasterS9UToolStripMenuItem
        '
        Me.EngineECUBoschDieselMasterS9UToolStripMenuItem.Name = "EngineECUBoschDieselMasterS9UToolStripMenuItem"
        Me.EngineECUBoschDieselMasterS9UToolStripMenuItem.Text = "Engine ECU Bosch Diesel Master S9 U"
        '
        'SteeringControlToolStripMenuItem1
        '
        Me.SteeringControlToolStripMenuItem1.Name = "SteeringControlToolStripMenuItem1"
        Me.SteeringControlToolStripMenuItem1.Text = "Steering Control"
        '
        'ImmobiliserToolStripMenuItem1
        '
        Me.ImmobiliserToolStripMenuItem1.Name = "ImmobiliserToolStripMenuItem1"
        Me.ImmobiliserToolStripMenuItem1.Text = "Immobiliser"
        '
        'ImmobileserToolStripMenuItem
        '
        Me.ImmobileserToolStripMenuItem.Name = "ImmobileserToolStripMenuItem"
        Me.ImmobileserToolStripMenuItem.Text = "Immobileser"
        '
        'ElectricVehiculeToolStripMenuItem
        '
        Me.ElectricVehiculeToolStripMenuItem.Name = "ElectricVehiculeToolStripMenuItem"
        Me.ElectricVehiculeToolStripMenuItem.Text = "Electric Vehicule"
        '
        'ElectricVehiculeChargerToolStripMenuItem
        '
        Me.ElectricVehiculeChargerToolStripMenuItem.Name = "ElectricVehiculeChargerToolStripMenuItem"
        Me.ElectricVehiculeChargerToolStripMenuItem.Text = "Electric Vehicule Charger"
        '
        'EngineECULucasDieselToolStripMenuItem
        '
        Me.EngineECULucasDieselToolStripMenuItem.Name = "EngineECULucasDieselToolStripMenuItem"
        Me.EngineECULucasDieselToolStripMenuItem.Text = "Engine ECU Lucas Diesel"
        '
        'BVAAisinWarnerToolStripMenuItem
        '
        Me.BVAAisinWarnerToolStripMenuItem.Name = "BVAAisinWarnerToolStripMenuItem"
        Me.BVAAisinWarnerToolStripMenuItem.Text = "BVA Aisin Warner"
        '
        'UCHToolStripMenuItem1
        '
        Me.UCHToolStripMenuItem1.Name = "UCHToolStripMenuItem1"
        Me.UCHToolStripMenuItem1.Text = "UCH"
        '
        'AutomaticClutchToolStripMenuItem1
        '
        Me.AutomaticClutchToolStripMenuItem1.Name = "AutomaticClutchToolStripMenuItem1"
        Me.AutomaticClutchToolStripMenuItem1.Text = "Automatic Clutch"
        '
        'EngineECUToolStripMenuItem
        '
        Me.EngineECUToolStripMenuItem.Name = "EngineECUToolStripMenuItem"
        Me.EngineECUToolStripMenuItem.Text = "Engine ECU"
        '
        'AirbagToolStripMenuItem1
        '
        Me.AirbagToolStripMenuItem1.Name = "AirbagToolStripMenuItem1"
        Me.AirbagToolStripMenuItem1.Text = "Airbag"
        '
        'AirbagToolStripMenuItem2
        '
        Me.AirbagToolStripMenuItem2.Name = "AirbagToolStripMenuItem2"
        Me.AirbagToolStripMenuItem2.Text = "Airbag"
        '
        'EngineECUDieselToolStripMenuItem
        '
        Me.EngineECUDieselToolStripMenuItem.Name = "EngineECUDieselToolStripMenuItem"
        Me.EngineECUDieselToolStripMenuItem.Text = "Engine ECU Diesel"
        '
        'UltrasonicAlarmToolStripMenuItem
        '
        Me.UltrasonicAlarmToolStripMenuItem.Name = "UltrasonicAlarmToolStripMenuItem"
        Me.UltrasonicAlarmToolStripMenuItem.Text = "Ultrasonic Alarm"
        '
        'ABSBoschToolStripMenuItem
        '
        Me.ABSBoschToolStripMenuItem.Name = "ABSBoschToolStripMenuItem"
        Me.ABSBoschToolStripMenuItem.Text = "ABS Bosch"
        '
        'HeadlightToolStripMenuItem
        '
        Me.HeadlightToolStripMenuItem.Name = "HeadlightToolStripMenuItem"
        Me.HeadlightToolStripMenuItem.Text = "Headlight"
        '
        'InstrumentPanelJ66ToolStripMenuItem
        '
        Me.InstrumentPanelJ66ToolStripMenuItem.Name = "InstrumentPanelJ66ToolStripMenuItem"
        Me.InstrumentPanelJ66ToolStripMenuItem.Text = "Instrument Panel J66"
        '
        'ImmobiliserToolStripMenuItem2
        '
        Me.ImmobiliserToolStripMenuItem2.Name = "ImmobiliserToolStripMenuItem2"
        Me.ImmobiliserToolStripMenuItem2.Text = "Immobiliser"
        '
        'MultitimingRelayToolStripMenuItem
        '
        Me.MultitimingRelayToolStripMenuItem.Name = "MultitimingRelayToolStripMenuItem"
        Me.MultitimingRelayToolStripMenuItem.Text = "Multitiming Relay"
        '
        'SpeedControlToolStripMenuItem
        '
        Me.SpeedControlToolStripMenuItem.Name = "SpeedControlToolStripMenuItem"
        Me.SpeedControlToolStripMenuItem.Text = "Speed Control"
        '
        'CabrioToolStripMenuItem
        '
        Me.CabrioToolStripMenuItem.Name = "CabrioToolStripMenuItem"
        Me.CabrioToolStripMenuItem.Text = "Cabrio"
        '
        'EngineECUDieselToolStripMenuItem1
        '
        Me.EngineECUDieselToolStripMenuItem1.Name = "EngineECUDieselToolStripMenuItem1"
        Me.EngineECUDieselToolStripMenuItem1.Text = "Engine ECU Diesel"
        '
        'AirconToolStripMenuItem2
        '
        Me.AirconToolStripMenuItem2.Name = "AirconToolStripMenuItem2"
        Me.AirconToolStripMenuItem2.Text = "Aircon"
        '
        'BVALMOToolStripMenuItem
        '
        Me.BVALMOToolStripMenuItem.Name = "BVALMOToolStripMenuItem"
        Me.BVALMOToolStripMenuItem.Text = "BVALMO"
        '
        'BVADPOToolStripMenuItem
        '
        Me.BVADPOToolStripMenuItem.Name = "BVADPOToolStripMenuItem"
        Me.BVADPOToolStripMenuItem.Text = "BVADPO"
        '
        'WindowToolStripMenuItem2
        '
        Me.WindowToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FenixConnectionToolStripMenuItem1, Me.OBDConnectionToolStripMenuItem2, Me.LogFileToolStripMenuItem, Me.DialsToolStripMenuItem, Me.ScanToolStripMenuItem})
        Me.WindowToolStripMenuItem2.Name = "WindowToolStripMenuItem2"
        Me.WindowToolStripMenuItem2.Text = "Window"
        '
        'FenixConnectionToolStripMenuItem1
        '
        Me.FenixConnectionToolStripMenuItem1.Name = "FenixConnectionToolStripMenuItem1"
        Me.FenixConnectionToolStripMenuItem1.Text = "Fenix Connection"
        '
        'OBDConnectionToolStripMenuItem2
        '
        Me.OBDConnectionToolStripMenuItem2.Name = "OBDConnectionToolStripMenuItem2"
        Me.OBDConnectionToolStripMenuItem2.Text = "OBD Connection"
        '
        'LogFileToolStripMenuItem
        '
        Me.LogFileToolStripMenuItem.Name = "LogFileToolStripMenuItem"
        Me.LogFileToolStripMenuItem.Text = "Log File"
        '
        'DialsToolStripMenuItem
        '
        Me.DialsToolStripMenuItem.Name = "DialsToolStripMenuItem"
        Me.DialsToolStripMenuItem.Text = "Dials"
        '
        'ScanToolStripMenuItem
        '
        Me.ScanToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OBDScanToolStripMenuItem, Me.FenixScanToolStripMenuItem})
        Me.ScanToolStripMenuItem.Name = "ScanToolStripMenuItem"
        Me.ScanToolStripMenuItem.Text = "Scan"
        '
        'OBDScanToolStripMenuItem
        '
        Me.OBDScanToolStripMenuItem.Name = "OBDScanToolStripMenuItem"
        Me.OBDScanToolStripMenuItem.Text = "OBD Scan"
        '
        'FenixScanToolStripMenuItem
        '
        Me.FenixScanToolStripMenuItem.Name = "FenixScanToolStripMenuItem"
        Me.FenixScanToolStripMenuItem.Text = "Fenix Scan"
        '
        'HelpToolStripMenuItem2
        '
        Me.HelpToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualToolStripMenuItem, Me.VersionsToolStripMenuItem1, Me.RegisteringKeyToolStripMenuItem, Me.Connect12PinFTDIInterfaceToolStripMenuItem, Me.ConnectVAGCOMInterfaceToolStripMenuItem, Me.AboutXR25PCToolStripMenuItem1})
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Text = "Help"
        '
        'CarsToolStripMenuItem
        '
        Me.CarsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.R5ToolStripMenuItem, Me.R19ToolStripMenuItem, Me.R21ToolStripMenuItem3, Me.R25ToolStripMenuItem3, Me.Clio1ToolStripMenuItem, Me.Laguna1ToolStripMenuItem3, Me.Safrane1ToolStripMenuItem, Me.EspaceToolStripMenuItem, Me.Megane1ToolStripMenuItem3, Me.Twingo1ToolStripMenuItem, Me.Clio2ToolStripMenuItem, Me.Megane2ToolStripMenuItem, Me.Laguna2ToolStripMenuItem, Me.Espace2ToolStripMenuItem1, Me.R9ToolStripMenuItem, Me.R18ToolStripMenuItem, Me.R20ToolStripMenuItem, Me.AlpineD500ToolStripMenuItem, Me.KangooToolStripMenuItem, Me.MasterToolStripMenuItem, Me.R11ToolStripMenuItem})
        Me.CarsToolStripMenuItem.Name = "CarsToolStripMenuItem"
        Me.CarsToolStripMenuItem.Text = "Cars"
        '
        'R5ToolStripMenuItem
        '
        Me.R5ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpeedControllerToolStripMenuItem3, Me.SpeedControllerToolStripMenuItem2, Me.InfraredKeyToolStripMenuItem2, Me.InfraredKeyToolStripMenuItem3})
        Me.R5ToolStripMenuItem.Name = "R5ToolStripMenuItem"
        Me.R5ToolStripMenuItem.Text = "R5"
        '
        'R19ToolStripMenuItem
        '
        Me.R19ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShockAbsorberToolStripMenuItem, Me.SteeringToolStripMenuItem1, Me.ABS4x2BoschToolStripMenuItem, Me.ABS4x4BoschToolStripMenuItem})
        Me.R19ToolStripMenuItem.Name = "R19ToolStripMenuItem"
        Me.R19ToolStripMenuItem.Text = "R19"
        '
        'R21ToolStripMenuItem3
        '
        Me.R21ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AirconToolStripMenuItem7, Me.ABSBosch4x3ToolStripMenuItem, Me.ABSBosch4x4ToolStripMenuItem1, Me.EngineECUFenixToolStripMenuItem8, Me.ImmobiliserToolStripMenuItem3, Me.UCHToolStripMenuItem2, Me.GearboxToolStripMenuItem1, Me.EngineECUFenixToolStripMenuItem9, Me.InstrumentPanelToolStripMenuItem3, Me.EngineECUDieselToolStripMenuItem2, Me.TransponderIRToolStripMenuItem, Me.TransponderRFToolStripMenuItem, Me.GearboxToolStripMenuItem2, Me.GearboxToolStripMenuItem3, Me.SpeedControlToolStripMenuItem2, Me.SpeedControlToolStripMenuItem3, Me.ABSToolStripMenuItem1, Me.ABSToolStripMenuItem2, Me.SpeedControlToolStripMenuItem1, Me.SpeedControlToolStripMenuItem4})
        Me.R21ToolStripMenuItem3.Name = "R21ToolStripMenuItem3"
        Me.R21ToolStripMenuItem3.Text = "R21"
        '
        'R25ToolStripMenuItem3
        '
        Me.R25ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineECUFenixToolStripMenuItem2, Me.BVAMBMJToolStripMenuItem1, Me.InfraredKeyToolStripMenuItem1})
        Me.R25ToolStripMenuItem3.Name = "R25ToolStripMenuItem3"
        Me.R25ToolStripMenuItem3.Text = "R25"
        '
        'Clio1ToolStripMenuItem
        '
        Me.Clio1ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeatsToolStripMenuItem1, Me.BVAMBMJToolStripMenuItem2, Me.InfraredKeyToolStripMenuItem5})
        Me.Clio1ToolStripMenuItem.Name = "Clio1ToolStripMenuItem"
        Me.Clio1ToolStripMenuItem.Text = "Clio 1"
        '
        'Laguna1ToolStripMenuItem3
        '
        Me.Laguna1ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineFenixToolStripMenuItem2, Me.SeatsToolStripMenuItem2, Me.InfraredKeyToolStripMenuItem7})
        Me.Laguna1ToolStripMenuItem3.Name = "Laguna1ToolStripMenuItem3"
        Me.Laguna1ToolStripMenuItem3.Text = "Laguna 1"
        '
        'Safrane1ToolStripMenuItem
        '
        Me.Safrane1ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineFenixToolStripMenuItem1, Me.BVAMToolStripMenuItem4, Me.ABSBendixToolStripMenuItem1})
        Me.Safrane1ToolStripMenuItem.Name = "Safrane1ToolStripMenuItem"
        Me.Safrane1ToolStripMenuItem.Text = "Safrane 1"
        '
        'EspaceToolStripMenuItem
        '
        Me.EspaceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineFenix202230ToolStripMenuItem, Me.AirconToolStripMenuItem3, Me.ABSBendixToolStripMenuItem})
        Me.EspaceToolStripMenuItem.Name = "EspaceToolStripMenuItem"
        Me.EspaceToolStripMenuItem.Text = "Espace"
        '
        'EngineFenix202230ToolStripMenuItem
        '
        Me.EngineFenix202230ToolStripMenuItem.Name = "EngineFenix202230ToolStripMenuItem"
        Me.EngineFenix202230ToolStripMenuItem.Text = "Engine Fenix 202230"
        '
        'AirconToolStripMenuItem3
        '
        Me.AirconToolStripMenuItem3.Name = "AirconToolStripMenuItem3"
        Me.AirconToolStripMenuItem3.Text = "Aircon"
        '
        'Megane1ToolStripMenuItem3
        '
        Me.Megane1ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineFenixToolStripMenuItem, Me.BVAMToolStripMenuItem8, Me.ABSBendixToolStripMenuItem2, Me.AutomatedClutchToolStripMenuItem1})
        Me.Megane1ToolStripMenuItem3.Name = "Megane1ToolStripMenuItem3"
        Me.Megane1ToolStripMenuItem3.Text = "Megane 1"
        '
        'EngineFenixToolStripMenuItem
        '
        Me.EngineFenixToolStripMenuItem.Name = "EngineFenixToolStripMenuItem"
        Me.EngineFenixToolStripMenuItem.Text = "Engine Fenix"
        '
        'EngineFenixToolStripMenuItem1
        '
        Me.EngineFenixToolStripMenuItem1.Name = "EngineFenixToolStripMenuItem1"
        Me.EngineFenixToolStripMenuItem1.Text = "Engine Fenix"
        '
        'EngineFenixToolStripMenuItem2
        '
        Me.EngineFenixToolStripMenuItem2.Name = "EngineFenixToolStripMenuItem2"
        Me.EngineFenixToolStripMenuItem2.Text = "Engine Fenix"
        '
        'SeatsToolStripMenuItem2
        '
        Me.SeatsToolStripMenuItem2.Name = "SeatsToolStripMenuItem2"
        Me.SeatsToolStripMenuItem2.Text = "Seats"
        '
        'SeatsToolStripMenuItem1
        '
        Me.SeatsToolStripMenuItem1.Name = "SeatsToolStripMenuItem1"
        Me.SeatsToolStripMenuItem1.Text = "Seats"
        '
        'EngineECUFenixToolStripMenuItem2
        '
        Me.EngineECUFenixToolStripMenuItem2.Name = "EngineECUFenixToolStripMenuItem2"
        Me.EngineECUFenixToolStripMenuItem2.Text = "Engine ECU Fenix"
        '
        'Twingo1ToolStripMenuItem
        '
        Me.Twingo1ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineECUMagnetiMarelliToolStripMenuItem, Me.EngineECUAXToolStripMenuItem, Me.EngineECUBoschToolStripMenuItem})
        Me.Twingo1ToolStripMenuItem.Name = "Twingo1ToolStripMenuItem"
        Me.Twingo1ToolStripMenuItem.Text = "Twingo 1"
        '
        'EngineECUMagnetiMarelliToolStripMenuItem
        '
        Me.EngineECUMagnetiMarelliToolStripMenuItem.Name = "EngineECUMagnetiMarelliToolStripMenuItem"
        Me.EngineECUMagnetiMarelliToolStripMenuItem.Text = "Engine ECU Magneti Marelli"
        '
        'AirconToolStripMenuItem7
        '
        Me.AirconToolStripMenuItem7.Name = "AirconToolStripMenuItem7"
        Me.AirconToolStripMenuItem7.Text = "Aircon"
        '
        'ABSBosch4x3ToolStripMenuItem
        '
        Me.ABSBosch4x3ToolStripMenuItem.Name = "ABSBosch4x3ToolStripMenuItem"
        Me.ABSBosch4x3ToolStripMenuItem.Text = "ABS Bosch 4x3"
        '
        'ABSBosch4x4ToolStripMenuItem1
        '
        Me.ABSBosch4x4ToolStripMenuItem1.Name = "ABSBosch4x4ToolStripMenuItem1"
        Me.ABSBosch4x4ToolStripMenuItem1.Text = "ABS Bosch 4x4"
        '
        'ShockAbsorberToolStripMenuItem
        '
        Me.ShockAbsorberToolStripMenuItem.Name = "ShockAbsorberToolStripMenuItem"
        Me.ShockAbsorberToolStripMenuItem.Text = "Shock Absorber"
        '
        'SteeringToolStripMenuItem1
        '
        Me.SteeringToolStripMenuItem1.Name = "SteeringToolStripMenuItem1"
        Me.SteeringToolStripMenuItem1.Text = "Steering"
        '
        'ABS4x2BoschToolStripMenuItem
        '
        Me.ABS4x2BoschToolStripMenuItem.Name = "ABS4x2BoschToolStripMenuItem"
        Me.ABS4x2BoschToolStripMenuItem.Text = "ABS 4x2 Bosch"
        '
        'ABS4x4BoschToolStripMenuItem
        '
        Me.ABS4x4BoschToolStripMenuItem.Name = "ABS4x4BoschToolStripMenuItem"
        Me.ABS4x4BoschToolStripMenuItem.Text = "ABS 4x4 Bosch"
        '
        'Clio2ToolStripMenuItem
        '
        Me.Clio2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineECUSiriusToolStripMenuItem3, Me.EngineECUSagemSafirToolStripMenuItem, Me.EngineECUFenixToolStripMenuItem3, Me.AirconToolStripMenuItem5, Me.SteeringToolStripMenuItem3, Me.TalkingModuleToolStripMenuItem1, Me.RadioTelephoneToolStripMenuItem2, Me.EngineECUBiturboToolStripMenuItem, Me.EngineECUToolStripMenuItem2, Me.ToolStripMenuItem17, Me.EngineECUBoschMotronicToolStripMenuItem1, Me.HeadlightToolStripMenuItem1})
        Me.Clio2ToolStripMenuItem.Name = "Clio2ToolStripMenuItem"
        Me.Clio2ToolStripMenuItem.Text = "Clio 2"
        '
        'Megane2ToolStripMenuItem
        '
        Me.Megane2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineECUSiriusToolStripMenuItem2, Me.EngineECUSiemensToolStripMenuItem, Me.EngineECUMagnetiMarelliToolStripMenuItem3, Me.EngineECUSagemToolStripMenuItem1})
        Me.Megane2ToolStripMenuItem.Name = "Megane2ToolStripMenuItem"
        Me.Megane2ToolStripMenuItem.Text = "Megane 2"
        '
        'Laguna2ToolStripMenuItem
        '
        Me.Laguna2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineECUSiriusToolStripMenuItem1, Me.EngineECUACDelcoToolStripMenuItem2, Me.EngineECUBoscjToolStripMenuItem})
        Me.Laguna2ToolStripMenuItem.Name = "Laguna2ToolStripMenuItem"
        Me.Laguna2ToolStripMenuItem.Text = "Laguna 2"
        '
        'EngineECUSiriusToolStripMenuItem1
        '
        Me.EngineECUSiriusToolStripMenuItem1.Name = "EngineECUSiriusToolStripMenuItem1"
        Me.EngineECUSiriusToolStripMenuItem1.Text = "Engine ECU Sirius"
        '
        'EngineECUSiriusToolStripMenuItem2
        '
        Me.EngineECUSiriusToolStripMenuItem2.Name = "EngineECUSiriusToolStripMenuItem2"
        Me.EngineECUSiriusToolStripMenuItem2.Text = "Engine ECU Sirius"
        '
        'EngineECUSiriusToolStripMenuItem3
        '
        Me.EngineECUSiriusToolStripMenuItem3.Name = "EngineECUSiriusToolStripMenuItem3"
        Me.EngineECUSiriusToolStripMenuItem3.Text = "Engine ECU Sirius"
        '
        'Espace2ToolStripMenuItem1
        '
        Me.Espace2ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutomatedClutchToolStripMenuItem, Me.EngineECUFenixToolStripMenuItem7, Me.ToolStripMenuItem11, Me.EngineECUBoschMotronicToolStripMenuItem2, Me.EngineECULucasDieselToolStripMenuItem4})
        Me.Espace2ToolStripMenuItem1.Name = "Espace2ToolStripMenuItem1"
        Me.Espace2ToolStripMenuItem1.Text = "Espace 2"
        '
        'AboutXR25PCToolStripMenuItem1
        '
        Me.AboutXR25PCToolStripMenuItem1.Name = "AboutXR25PCToolStripMenuItem1"
        Me.AboutXR25PCToolStripMenuItem1.Text = "About XR25 PC"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.Text = "Manual"
        '
        'VersionsToolStripMenuItem1
        '
        Me.VersionsToolStripMenuItem1.Name = "VersionsToolStripMenuItem1"
        Me.VersionsToolStripMenuItem1.Text = "Versions"
        '
        'RegisteringKeyToolStripMenuItem
        '
        Me.RegisteringKeyToolStripMenuItem.Name = "RegisteringKeyToolStripMenuItem"
        Me.RegisteringKeyToolStripMenuItem.Text = "Registering Key"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'AutomatedClutchToolStripMenuItem
        '
        Me.AutomatedClutchToolStripMenuItem.Name = "AutomatedClutchToolStripMenuItem"
        Me.AutomatedClutchToolStripMenuItem.Text = "Automated Clutch"
        '
        'Connect12PinFTDIInterfaceToolStripMenuItem
        '
        Me.Connect12PinFTDIInterfaceToolStripMenuItem.Name = "Connect12PinFTDIInterfaceToolStripMenuItem"
        Me.Connect12PinFTDIInterfaceToolStripMenuItem.Text = "Connect 12 Pin FTDI Interface"
        '
        'ConnectVAGCOMInterfaceToolStripMenuItem
        '
        Me.ConnectVAGCOMInterfaceToolStripMenuItem.Name = "ConnectVAGCOMInterfaceToolStripMenuItem"
        Me.ConnectVAGCOMInterfaceToolStripMenuItem.Text = "Connect VAGCOM Interface"
        '
        'SpeedControllerToolStripMenuItem3
        '
        Me.SpeedControllerToolStripMenuItem3.Name = "SpeedControllerToolStripMenuItem3"
        Me.SpeedControllerToolStripMenuItem3.Text = "Speed Controller"
        '
        'SpeedControllerToolStripMenuItem2
        '
        Me.SpeedControllerToolStripMenuItem2.Name = "SpeedControllerToolStripMenuItem2"
        Me.SpeedControllerToolStripMenuItem2.Text = "Speed Controller"
        '
        'BVAMBMJToolStripMenuItem1
        '
        Me.BVAMBMJToolStripMenuItem1.Name = "BVAMBMJToolStripMenuItem1"
        Me.BVAMBMJToolStripMenuItem1.Text = "BVAMBMJ"
        '
        'BVAMBMJToolStripMenuItem2
        '
        Me.BVAMBMJToolStripMenuItem2.Name = "BVAMBMJToolStripMenuItem2"
        Me.BVAMBMJToolStripMenuItem2.Text = "BVAMBMJ"
        '
        'R9ToolStripMenuItem
        '
        Me.R9ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BVAMToolStripMenuItem5, Me.EngineECULucasDieselToolStripMenuItem3, Me.InstrumentPanelToolStripMenuItem1, Me.EngineECUBoschDieselToolStripMenuItem1})
        Me.R9ToolStripMenuItem.Name = "R9ToolStripMenuItem"
        Me.R9ToolStripMenuItem.Text = "R9"
        '
        'BVAMToolStripMenuItem5
        '
        Me.BVAMToolStripMenuItem5.Name = "BVAMToolStripMenuItem5"
        Me.BVAMToolStripMenuItem5.Text = "BVAM"
        '
        'R18ToolStripMenuItem
        '
        Me.R18ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BVAMToolStripMenuItem6, Me.BVAMToolStripMenuItem3, Me.EngineECUFenix5ToolStripMenuItem, Me.EngineECUBoschToolStripMenuItem2, Me.AirconditioningToolStripMenuItem1, Me.ABSTevesToolStripMenuItem2, Me.InfraredKeyToolStripMenuItem4, Me.EngineECULucasDieselToolStripMenuItem5, Me.UbicToolStripMenuItem, Me.AirbagToolStripMenuItem4, Me.ABSToolStripMenuItem3, Me.ImmobiliserToolStripMenuItem4, Me.SpeedControllerToolStripMenuItem5, Me.CabrioControlToolStripMenuItem})
        Me.R18ToolStripMenuItem.Name = "R18ToolStripMenuItem"
        Me.R18ToolStripMenuItem.Text = "R18"
        '
        'BVAMToolStripMenuItem6
        '
        Me.BVAMToolStripMenuItem6.Name = "BVAMToolStripMenuItem6"
        Me.BVAMToolStripMenuItem6.Text = "BVAM"
        '
        'BVAMToolStripMenuItem3
        '
        Me.BVAMToolStripMenuItem3.Name = "BVAMToolStripMenuItem3"
        Me.BVAMToolStripMenuItem3.Text = "BVAM"
        '
        'R20ToolStripMenuItem
        '
        Me.R20ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BVAMToolStripMenuItem7, Me.EngineECUBoschDieselToolStripMenuItem2, Me.AirconToolStripMenuItem9, Me.EngineECUSiemensToolStripMenuItem1, Me.SeatsToolStripMenuItem3, Me.AirconToolStripMenuItem4, Me.SuspensionToolStripMenuItem1, Me.SteeringToolStripMenuItem2, Me.EngineECUToolStripMenuItem1, Me.ABSTevesToolStripMenuItem1, Me.InstrumentPanelToolStripMenuItem2, Me.EngineECUSagemDieselToolStripMenuItem, Me.InfraredKeyToolStripMenuItem, Me.EngineECULucasDieselToolStripMenuItem2, Me.EngineECUBoschMotronicToolStripMenuItem})
        Me.R20ToolStripMenuItem.Name = "R20ToolStripMenuItem"
        Me.R20ToolStripMenuItem.Text = "R20"
        '
        'BVAMToolStripMenuItem7
        '
        Me.BVAMToolStripMenuItem7.Name = "BVAMToolStripMenuItem7"
        Me.BVAMToolStripMenuItem7.Text = "BVAM"
        '
        'BVAMToolStripMenuItem4
        '
        Me.BVAMToolStripMenuItem4.Name = "BVAMToolStripMenuItem4"
        Me.BVAMToolStripMenuItem4.Text = "BVAM"
        '
        'BVAMToolStripMenuItem8
        '
        Me.BVAMToolStripMenuItem8.Name = "BVAMToolStripMenuItem8"
        Me.BVAMToolStripMenuItem8.Text = "BVAM"
        '
        'AlpineD500ToolStripMenuItem
        '
        Me.AlpineD500ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineECUFenixToolStripMenuItem6, Me.EngineECUMagnetiMarelliToolStripMenuItem1, Me.EngineECUFenixToolStripMenuItem4, Me.EngineECUACDelcoToolStripMenuItem1, Me.EngineECUMagnetiMarelliToolStripMenuItem2, Me.BVAMToolStripMenuItem2, Me.EngineECUSagemSafirToolStripMenuItem1, Me.EngineECUFenixToolStripMenuItem5, Me.InfraredKeyToolStripMenuItem6, Me.ElectricVehicleToolStripMenuItem, Me.ElectricVehicleToolStripMenuItem1, Me.EngineECULucasDieselToolStripMenuItem1, Me.EngineECUBoschDieselToolStripMenuItem})
        Me.AlpineD500ToolStripMenuItem.Name = "AlpineD500ToolStripMenuItem"
        Me.AlpineD500ToolStripMenuItem.Text = "Alpine D500"
        '
        'EngineECUFenixToolStripMenuItem6
        '
        Me.EngineECUFenixToolStripMenuItem6.Name = "EngineECUFenixToolStripMenuItem6"
        Me.EngineECUFenixToolStripMenuItem6.Text = "Engine ECU Fenix"
        '
        'EngineECUMagnetiMarelliToolStripMenuItem1
        '
        Me.EngineECUMagnetiMarelliToolStripMenuItem1.Name = "EngineECUMagnetiMarelliToolStripMenuItem1"
        Me.EngineECUMagnetiMarelliToolStripMenuItem1.Text = "Engine ECU Magneti Marelli"
        '
        'EngineECUAXToolStripMenuItem
        '
        Me.EngineECUAXToolStripMenuItem.Name = "EngineECUAXToolStripMenuItem"
        Me.EngineECUAXToolStripMenuItem.Text = "Engine ECU AX"
        '
        'EngineECUBoschToolStripMenuItem
        '
        Me.EngineECUBoschToolStripMenuItem.Name = "EngineECUBoschToolStripMenuItem"
        Me.EngineECUBoschToolStripMenuItem.Text = "Engine ECU Bosch"
        '
        'EngineECUSagemSafirToolStripMenuItem
        '
        Me.EngineECUSagemSafirToolStripMenuItem.Name = "EngineECUSagemSafirToolStripMenuItem"
        Me.EngineECUSagemSafirToolStripMenuItem.Text = "Engine ECU Sagem Safir"
        '
        'KangooToolStripMenuItem
        '
        Me.KangooToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EngineECUSagemToolStripMenuItem, Me.SeatsToolStripMenuItem5, Me.ABSBosch4x4ToolStripMenuItem2})
        Me.KangooToolStripMenuItem.Name = "KangooToolStripMenuItem"
        Me.KangooToolStripMenuItem.Text = "Kangoo"
        '
        'EngineECUSagemToolStripMenuItem
        '
        Me.EngineECUSagemToolStripMenuItem.Name = "EngineECUSagemToolStripMenuItem"
        Me.EngineECUSagemToolStripMenuItem.Text = "Engine ECU Sagem"
        '
        'EngineECUSiemensToolStripMenuItem
        '
        Me.EngineECUSiemensToolStripMenuItem.Name = "EngineECUSiemensToolStripMenuItem"
        Me.EngineECUSiemensToolStripMenuItem.Text = "Engine ECU Siemens"
        '
        'EngineECUMagnetiMarelliToolStripMenuItem3
        '
        Me.EngineECUMagnetiMarelliToolStripMenuItem3.Name = "EngineECUMagnetiMarelliToolStripMenuItem3"
        Me.EngineECUMagnetiMarelliToolStripMenuItem3.Text = "Engine ECU Magneti Marelli"
        '
        'EngineECUSagemToolStripMenuItem1
        '
        Me.EngineECUSagemToolStripMenuItem1.Name = "EngineECUSagemToolStripMenuItem1"
        Me.EngineECUSagemToolStripMenuItem1.Text = "Engine ECU Sagem"
        '
        'EngineECUACDelcoToolStripMenuItem2
        '
        Me.EngineECUACDelcoToolStripMenuItem2.Name = "EngineECUACDelcoToolStripMenuItem2"
        Me.EngineECUACDelcoToolStripMenuItem2.Text = "Engine ECU AC Delco"
        '
        'EngineECUBoscjToolStripMenuItem
        '
        Me.EngineECUBoscjToolStripMenuItem.Name = "EngineECUBoscjToolStripMenuItem"
        Me.EngineECUBoscjToolStripMenuItem.Text = "Engine ECU Boscj"
        '
        'EngineECUFenixToolStripMenuItem7
        '
        Me.EngineECUFenixToolStripMenuItem7.Name = "EngineECUFenixToolStripMenuItem7"
        Me.EngineECUFenixToolStripMenuItem7.Text = "Engine ECU Fenix"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Text = "Item 11"
        '
        'EngineECUBoschMotronicToolStripMenuItem2
        '
        Me.EngineECUBoschMotronicToolStripMenuItem2.Name = "EngineECUBoschMotronicToolStripMenuItem2"
        Me.EngineECUBoschMotronicToolStripMenuItem2.Text = "Engine ECU Bosch Motronic"
        '
        'EngineECULucasDieselToolStripMenuItem4
        '
        Me.EngineECULucasDieselToolStripMenuItem4.Name = "EngineECULucasDieselToolStripMenuItem4"
        Me.EngineECULucasDieselToolStripMenuItem4.Text = "Engine ECU Lucas Diesel"
        '
        'CabrioControlToolStripMenuItem
        '
        Me.CabrioControlToolStripMenuItem.Name = "CabrioControlToolStripMenuItem"
        Me.CabrioControlToolStripMenuItem.Text = "Cabrio Control"
        '
        'AirconToolStripMenuItem9
        '
        Me.AirconToolStripMenuItem9.Name = "AirconToolStripMenuItem9"
        Me.AirconToolStripMenuItem9.Text = "Aircon"
        '
        'EngineECUSiemensToolStripMenuItem1
        '
        Me.EngineECUSiemensToolStripMenuItem1.Name = "EngineECUSiemensToolStripMenuItem1"
        Me.EngineECUSiemensToolStripMenuItem1.Text = "Engine ECU Siemens"
        '
        'SeatsToolStripMenuItem3
        '
        Me.SeatsToolStripMenuItem3.Name = "SeatsToolStripMenuItem3"
        Me.SeatsToolStripMenuItem3.Text = "Seats"
        '
        'AirconToolStripMenuItem4
        '
        Me.AirconToolStripMenuItem4.Name = "AirconToolStripMenuItem4"
        Me.AirconToolStripMenuItem4.Text = "Aircon"
        '
        'SuspensionToolStripMenuItem1
        '
        Me.SuspensionToolStripMenuItem1.Name = "SuspensionToolStripMenuItem1"
        Me.SuspensionToolStripMenuItem1.Text = "Suspension"
        '
        'SteeringToolStripMenuItem2
        '
        Me.SteeringToolStripMenuItem2.Name = "SteeringToolStripMenuItem2"
        Me.SteeringToolStripMenuItem2.Text = "Steering"
        '
        'EngineECUToolStripMenuItem1
        '
        Me.EngineECUToolStripMenuItem1.Name = "EngineECUToolStripMenuItem1"
        Me.EngineECUToolStripMenuItem1.Text = "Engine ECU"
        '
        'ABSTevesToolStripMenuItem1
        '
        Me.ABSTevesToolStripMenuItem1.Name = "ABSTevesToolStripMenuItem1"
        Me.ABSTevesToolStripMenuItem1.Text = "ABS Teves"
        '
        'InstrumentPanelToolStripMenuItem2
        '
        Me.InstrumentPanelToolStripMenuItem2.Name = "InstrumentPanelToolStripMenuItem2"
        Me.InstrumentPanelToolStripMenuItem2.Text = "Instrument Panel"
        '
        'EngineECUSagemDieselToolStripMenuItem
        '
        Me.EngineECUSagemDieselToolStripMenuItem.Name = "EngineECUSagemDieselToolStripMenuItem"
        Me.EngineECUSagemDieselToolStripMenuItem.Text = "Engine ECU Sagem Diesel"
        '
        'InfraredKeyToolStripMenuItem
        '
        Me.InfraredKeyToolStripMenuItem.Name = "InfraredKeyToolStripMenuItem"
        Me.InfraredKeyToolStripMenuItem.Text = "Infrared Key"
        '
        'EngineECULucasDieselToolStripMenuItem2
        '
        Me.EngineECULucasDieselToolStripMenuItem2.Name = "EngineECULucasDieselToolStripMenuItem2"
        Me.EngineECULucasDieselToolStripMenuItem2.Text = "Engine ECU Lucas Diesel"
        '
        'EngineECUBoschMotronicToolStripMenuItem
        '
        Me.EngineECUBoschMotronicToolStripMenuItem.Name = "EngineECUBoschMotronicToolStripMenuItem"
        Me.EngineECUBoschMotronicToolStripMenuItem.Text = "Engine ECU Bosch Motronic"
        '
        'EngineECUFenixToolStripMenuItem4
        '
        Me.EngineECUFenixToolStripMenuItem4.Name = "EngineECUFenixToolStripMenuItem4"
        Me.EngineECUFenixToolStripMenuItem4.Text = "Engine ECU Fenix"
        '
        'EngineECUACDelcoToolStripMenuItem1
        '
        Me.EngineECUACDelcoToolStripMenuItem1.Name = "EngineECUACDelcoToolStripMenuItem1"
        Me.EngineECUACDelcoToolStripMenuItem1.Text = "Engine ECU AC Delco"
        '
        'EngineECUMagnetiMarelliToolStripMenuItem2
        '
        Me.EngineECUMagnetiMarelliToolStripMenuItem2.Name = "EngineECUMagnetiMarelliToolStripMenuItem2"
        Me.EngineECUMagnetiMarelliToolStripMenuItem2.Text = "Engine ECU Magneti Marelli"
        '
        'BVAMToolStripMenuItem2
        '
        Me.BVAMToolStripMenuItem2.Name = "BVAMToolStripMenuItem2"
        Me.BVAMToolStripMenuItem2.Text = "BVAM"
        '
        'EngineECUSagemSafirToolStripMenuItem1
        '
        Me.EngineECUSagemSafirToolStripMenuItem1.Name = "EngineECUSagemSafirToolStripMenuItem1"
        Me.EngineECUSagemSafirToolStripMenuItem1.Text = "Engine ECU Sagem Safir"
        '
        'EngineECUFenixToolStripMenuItem5
        '
        Me.EngineECUFenixToolStripMenuItem5.Name = "EngineECUFenixToolStripMenuItem5"
        Me.EngineECUFenixToolStripMenuItem5.Text = "Engine ECU Fenix"
        '
        'InfraredKeyToolStripMenuItem6
        '
        Me.InfraredKeyToolStripMenuItem6.Name = "InfraredKeyToolStripMenuItem6"
        Me.InfraredKeyToolStripMenuItem6.Text = "Infrared Key"
        '
        'ElectricVehicleToolStripMenuItem
        '
        Me.ElectricVehicleToolStripMenuItem.Name = "ElectricVehicleToolStripMenuItem"
        Me.ElectricVehicleToolStripMenuItem.Text = "Electric Vehicle"
        '
        'ElectricVehicleToolStripMenuItem1
        '
        Me.ElectricVehicleToolStripMenuItem1.Name = "ElectricVehicleToolStripMenuItem1"
        Me.ElectricVehicleToolStripMenuItem1.Text = "Electric Vehicle"
        '
        'EngineECULucasDieselToolStripMenuItem1
        '
        Me.EngineECULucasDieselToolStripMenuItem1.Name = "EngineECULucasDieselToolStripMenuItem1"
        Me.EngineECULucasDieselToolStripMenuItem1.Text = "Engine ECU Lucas Diesel"
        '
        'EngineECUBoschDieselToolStripMenuItem
        '
        Me.EngineECUBoschDieselToolStripMenuItem.Name = "EngineECUBoschDieselToolStripMenuItem"
        Me.EngineECUBoschDieselToolStripMenuItem.Text = "Engine ECU Bosch Diesel"
        '
        'EDC16BoschToolStripMenuItem
        '
        Me.EDC16BoschToolStripMenuItem.Name = "EDC16BoschToolStripMenuItem"
        Me.EDC16BoschToolStripMenuItem.Text = "EDC16 Bosch"
        '
        'S3000SagemToolStripMenuItem
        '
        Me.S3000SagemToolStripMenuItem.Name = "S3000SagemToolStripMenuItem"
        Me.S3000SagemToolStripMenuItem.Text = "S3000 Sagem"
        '
        'SID301SiemensToolStripMenuItem
        '
        Me.SID301SiemensToolStripMenuItem.Name = "SID301SiemensToolStripMenuItem"
        Me.SID301SiemensToolStripMenuItem.Text = "SID301 Siemens"
        '
        'FicheIVToolStripMenuItem
        '
        Me.FicheIVToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EDC16BoschToolStripMenuItem, Me.S3000SagemToolStripMenuItem, Me.SID301SiemensToolStripMenuItem, Me.IntelligentConnectionBoxToolStripMenuItem1, Me.IntelligentConnectionBoxToolStripMenuItem})
        Me.FicheIVToolStripMenuItem.Name = "FicheIVToolStripMenuItem"
        Me.FicheIVToolStripMenuItem.Text = "Fiche IV"
        '
        'IntelligentConnectionBoxToolStripMenuItem1
        '
        Me.IntelligentConnectionBoxToolStripMenuItem1.Name = "IntelligentConnectionBoxToolStripMenuItem1"
        Me.IntelligentConnectionBoxToolStripMenuItem1.Text = "Intelligent Connection Box"
        '
        'IntelligentConnectionBoxToolStripMenuItem
        '
        Me.IntelligentConnectionBoxToolStripMenuItem.Name = "IntelligentConnectionBoxToolStripMenuItem"
        Me.IntelligentConnectionBoxToolStripMenuItem.Text = "Intelligent Connection Box"
        '
        'EngineECUFenixToolStripMenuItem8
        '
        Me.EngineECUFenixToolStripMenuItem8.Name = "EngineECUFenixToolStripMenuItem8"
        Me.EngineECUFenixToolStripMenuItem8.Text = "Engine ECU Fenix"
        '
        'ImmobiliserToolStripMenuItem3
        '
        Me.ImmobiliserToolStripMenuItem3.Name = "ImmobiliserToolStripMenuItem3"
        Me.ImmobiliserToolStripMenuItem3.Text = "Immobiliser"
        '
        'UCHToolStripMenuItem2
        '
        Me.UCHToolStripMenuItem2.Name = "UCHToolStripMenuItem2"
        Me.UCHToolStripMenuItem2.Text = "UCH"
        '
        'GearboxToolStripMenuItem1
        '
        Me.GearboxToolStripMenuItem1.Name = "GearboxToolStripMenuItem1"
        Me.GearboxToolStripMenuItem1.Text = "Gearbox"
        '
        'EngineECUFenixToolStripMenuItem9
        '
        Me.EngineECUFenixToolStripMenuItem9.Name = "EngineECUFenixToolStripMenuItem9"
        Me.EngineECUFenixToolStripMenuItem9.Text = "Engine ECU Fenix"
        '
        'InstrumentPanelToolStripMenuItem3
        '
        Me.InstrumentPanelToolStripMenuItem3.Name = "InstrumentPanelToolStripMenuItem3"
        Me.InstrumentPanelToolStripMenuItem3.Text = "Instrument Panel"
        '
        'EngineECUDieselToolStripMenuItem2
        '
        Me.EngineECUDieselToolStripMenuItem2.Name = "EngineECUDieselToolStripMenuItem2"
        Me.EngineECUDieselToolStripMenuItem2.Text = "Engine ECU Diesel"
        '
        'TransponderIRToolStripMenuItem
        '
        Me.TransponderIRToolStripMenuItem.Name = "TransponderIRToolStripMenuItem"
        Me.TransponderIRToolStripMenuItem.Text = "Transponder IR"
        '
        'TransponderRFToolStripMenuItem
        '
        Me.TransponderRFToolStripMenuItem.Name = "TransponderRFToolStripMenuItem"
        Me.TransponderRFToolStripMenuItem.Text = "Transponder RF"
        '
        'GearboxToolStripMenuItem2
        '
        Me.GearboxToolStripMenuItem2.Name = "GearboxToolStripMenuItem2"
        Me.GearboxToolStripMenuItem2.Text = "Gearbox"
        '
        'GearboxToolStripMenuItem3
        '
        Me.GearboxToolStripMenuItem3.Name = "GearboxToolStripMenuItem3"
        Me.GearboxToolStripMenuItem3.Text = "Gearbox"
        '
        'SpeedControlToolStripMenuItem2
        '
        Me.SpeedControlToolStripMenuItem2.Name = "SpeedControlToolStripMenuItem2"
        Me.SpeedControlToolStripMenuItem2.Text = "Speed Control"
        '
        'SpeedControlToolStripMenuItem3
        '
        Me.SpeedControlToolStripMenuItem3.Name = "SpeedControlToolStripMenuItem3"
        Me.SpeedControlToolStripMenuItem3.Text = "Speed Control"
        '
        'ABSToolStripMenuItem1
        '
        Me.ABSToolStripMenuItem1.Name = "ABSToolStripMenuItem1"
        Me.ABSToolStripMenuItem1.Text = "ABS"
        '
        'ABSToolStripMenuItem2
        '
        Me.ABSToolStripMenuItem2.Name = "ABSToolStripMenuItem2"
        Me.ABSToolStripMenuItem2.Text = "ABS"
        '
        'SpeedControlToolStripMenuItem1
        '
        Me.SpeedControlToolStripMenuItem1.Name = "SpeedControlToolStripMenuItem1"
        Me.SpeedControlToolStripMenuItem1.Text = "Speed Control"
        '
        'SpeedControlToolStripMenuItem4
        '
        Me.SpeedControlToolStripMenuItem4.Name = "SpeedControlToolStripMenuItem4"
        Me.SpeedControlToolStripMenuItem4.Text = "Speed Control"
        '
        'R11ToolStripMenuItem
        '
        Me.R11ToolStripMenuItem.Name = "R11ToolStripMenuItem"
        Me.R11ToolStripMenuItem.Text = "R11"
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(320, 40)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(140, 20)
        '
        'TextBox65
        '
        Me.TextBox65.Location = New System.Drawing.Point(320, 68)
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(140, 20)
        '
        'TextBox66
        '
        Me.TextBox66.Location = New System.Drawing.Point(320, 96)
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(140, 20)
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(320, 124)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(140, 20)
        '
        'TextBox68
        '
        Me.TextBox68.Location = New System.Drawing.Point(320, 152)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(140, 20)
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(320, 180)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(140, 20)
        '
        'TextBox70
        '
        Me.TextBox70.Location = New System.Drawing.Point(320, 208)
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.Size = New System.Drawing.Size(140, 20)
        '
        'MaskedTextBox2
        '
        Me.MaskedTextBox2.Location = New System.Drawing.Point(10, 40)
        Me.MaskedTextBox2.Name = "MaskedTextBox2"
        Me.MaskedTextBox2.Size = New System.Drawing.Size(190, 26)
        '
        'Button10
        '
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Location = New System.Drawing.Point(10, 76)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 36)
        Me.Button10.Text = "Button10"
        '
        'Button11
        '
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Location = New System.Drawing.Point(75, 76)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 36)
        Me.Button11.Text = "Button11"
        '
        'Button12
        '
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Location = New System.Drawing.Point(140, 76)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 36)
        Me.Button12.Text = "Button12"
        '
        'Button13
        '
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Location = New System.Drawing.Point(10, 118)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(60, 36)
        Me.Button13.Text = "Button13"
        '
        'Button14
        '
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Location = New System.Drawing.Point(75, 118)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(60, 36)
        Me.Button14.Text = "Button14"
        '
        'Button15
        '
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Location = New System.Drawing.Point(140, 118)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 36)
        Me.Button15.Text = "Button15"
        '
        'Button16
        '
        Me.Button16.UseVisualStyleBackColor = True
        Me.Button16.Location = New System.Drawing.Point(10, 160)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(60, 36)
        Me.Button16.Text = "Button16"
        '
        'Button17
        '
        Me.Button17.UseVisualStyleBackColor = True
        Me.Button17.Location = New System.Drawing.Point(75, 160)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(60, 36)
        Me.Button17.Text = "Button17"
        '
        'Button18
        '
        Me.Button18.UseVisualStyleBackColor = True
        Me.Button18.Location = New System.Drawing.Point(140, 160)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(60, 36)
        Me.Button18.Text = "Button18"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(10, 210)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(190, 21)
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(240, 43)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(49, 15)
        Me.Label65.Text = "Label65"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(240, 71)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(49, 15)
        Me.Label66.Text = "Label66"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(240, 99)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(49, 15)
        Me.Label67.Text = "Label67"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(240, 127)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(49, 15)
        Me.Label68.Text = "Label68"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(240, 155)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(49, 15)
        Me.Label69.Text = "Label69"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(240, 183)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(49, 15)
        Me.Label70.Text = "Label70"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(240, 211)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(49, 15)
        Me.Label71.Text = "Label71"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(500, 43)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(49, 15)
        Me.Label72.Text = "Label72"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(500, 71)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(49, 15)
        Me.Label73.Text = "Label73"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(500, 99)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(49, 15)
        Me.Label74.Text = "Label74"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(500, 127)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(49, 15)
        Me.Label75.Text = "Label75"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(500, 155)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(49, 15)
        Me.Label76.Text = "Label76"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(500, 183)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(49, 15)
        Me.Label77.Text = "Label77"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(500, 211)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(49, 15)
        Me.Label78.Text = "Label78"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(660, 43)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(49, 15)
        Me.Label79.Text = "Label79"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(660, 71)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(49, 15)
        Me.Label80.Text = "Label80"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(660, 99)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(49, 15)
        Me.Label81.Text = "Label81"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(660, 127)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(49, 15)
        Me.Label82.Text = "Label82"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(660, 155)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(49, 15)
        Me.Label83.Text = "Label83"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(660, 183)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(49, 15)
        Me.Label84.Text = "Label84"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolStripMenuItem2, Me.ProjectToolStripMenuItem, Me.DataToolStripMenuItem, Me.FormatToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.WindowToolStripMenuItem, Me.HelpToolStripMenuItem, Me.FileToolStripMenuItem1, Me.EditToolStripMenuItem1, Me.DataToolStripMenuItem1, Me.FormatToolStripMenuItem1, Me.ToolsToolStripMenuItem1, Me.WindowToolStripMenuItem1, Me.HelpToolStripMenuItem1})
        Me.MenuStrip2.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1166, 24)
        '
        'ToolStripMenuItem303
        '
        Me.ToolStripMenuItem303.Name = "ToolStripMenuItem303"
        Me.ToolStripMenuItem303.Text = "Item 303"
        '
        'ToolStripMenuItem235
        '
        Me.ToolStripMenuItem235.Name = "ToolStripMenuItem235"
        Me.ToolStripMenuItem235.Text = "Item 235"
        '
        'ToolStripMenuItem234
        '
        Me.ToolStripMenuItem234.Name = "ToolStripMenuItem234"
        Me.ToolStripMenuItem234.Text = "Item 234"
        '
        'ToolStripMenuItem304
        '
        Me.ToolStripMenuItem304.Name = "ToolStripMenuItem304"
        Me.ToolStripMenuItem304.Text = "Item 304"
        '
        'ToolStripMenuItem305
        '
        Me.ToolStripMenuItem305.Name = "ToolStripMenuItem305"
        Me.ToolStripMenuItem305.Text = "Item 305"
        '
        'ToolStripMenuItem294
        '
        Me.ToolStripMenuItem294.Name = "ToolStripMenuItem294"
        Me.ToolStripMenuItem294.Text = "Item 294"
        '
        'ToolStripMenuItem292
        '
        Me.ToolStripMenuItem292.Name = "ToolStripMenuItem292"
        Me.ToolStripMenuItem292.Text = "Item 292"
        '
        'ToolStripMenuItem290
        '
        Me.ToolStripMenuItem290.Name = "ToolStripMenuItem290"
        Me.ToolStripMenuItem290.Text = "Item 290"
        '
        'ToolStripMenuItem293
        '
        Me.ToolStripMenuItem293.Name = "ToolStripMenuItem293"
        Me.ToolStripMenuItem293.Text = "Item 293"
        '
        'ToolStripMenuItem295
        '
        Me.ToolStripMenuItem295.Name = "ToolStripMenuItem295"
        Me.ToolStripMenuItem295.Text = "Item 295"
        '
        'ToolStripMenuItem296
        '
        Me.ToolStripMenuItem296.Name = "ToolStripMenuItem296"
        Me.ToolStripMenuItem296.Text = "Item 296"
        '
        'ToolStripMenuItem297
        '
        Me.ToolStripMenuItem297.Name = "ToolStripMenuItem297"
        Me.ToolStripMenuItem297.Text = "Item 297"
        '
        'ToolStripMenuItem298
        '
        Me.ToolStripMenuItem298.Name = "ToolStripMenuItem298"
        Me.ToolStripMenuItem298.Text = "Item 298"
        '
        'ToolStripMenuItem299
        '
        Me.ToolStripMenuItem299.Name = "ToolStripMenuItem299"
        Me.ToolStripMenuItem299.Text = "Item 299"
        '
        'ToolStripMenuItem300
        '
        Me.ToolStripMenuItem300.Name = "ToolStripMenuItem300"
        Me.ToolStripMenuItem300.Text = "Item 300"
        '
        'ToolStripMenuItem301
        '
        Me.ToolStripMenuItem301.Name = "ToolStripMenuItem301"
        Me.ToolStripMenuItem301.Text = "Item 301"
        '
        'ToolStripMenuItem302
        '
        Me.ToolStripMenuItem302.Name = "ToolStripMenuItem302"
        Me.ToolStripMenuItem302.Text = "Item 302"
        '
        'ToolStripMenuItem306
        '
        Me.ToolStripMenuItem306.Name = "ToolStripMenuItem306"
        Me.ToolStripMenuItem306.Text = "Item 306"
        '
        'ToolStripMenuItem291
        '
        Me.ToolStripMenuItem291.Name = "ToolStripMenuItem291"
        Me.ToolStripMenuItem291.Text = "Item 291"
        '
        'ToolStripMenuItem289
        '
        Me.ToolStripMenuItem289.Name = "ToolStripMenuItem289"
        Me.ToolStripMenuItem289.Text = "Item 289"
        '
        'ToolStripMenuItem276
        '
        Me.ToolStripMenuItem276.Name = "ToolStripMenuItem276"
        Me.ToolStripMenuItem276.Text = "Item 276"
        '
        'ToolStripMenuItem286
        '
        Me.ToolStripMenuItem286.Name = "ToolStripMenuItem286"
        Me.ToolStripMenuItem286.Text = "Item 286"
        '
        'ToolStripMenuItem277
        '
        Me.ToolStripMenuItem277.Name = "ToolStripMenuItem277"
        Me.ToolStripMenuItem277.Text = "Item 277"
        '
        'ToolStripMenuItem275
        '
        Me.ToolStripMenuItem275.Name = "ToolStripMenuItem275"
        Me.ToolStripMenuItem275.Text = "Item 275"
        '
        'ToolStripMenuItem274
        '
        Me.ToolStripMenuItem274.Name = "ToolStripMenuItem274"
        Me.ToolStripMenuItem274.Text = "Item 274"
        '
        'ToolStripMenuItem272
        '
        Me.ToolStripMenuItem272.Name = "ToolStripMenuItem272"
        Me.ToolStripMenuItem272.Text = "Item 272"
        '
        'ToolStripMenuItem273
        '
        Me.ToolStripMenuItem273.Name = "ToolStripMenuItem273"
        Me.ToolStripMenuItem273.Text = "Item 273"
        '
        'ToolStripMenuItem278
        '
        Me.ToolStripMenuItem278.Name = "ToolStripMenuItem278"
        Me.ToolStripMenuItem278.Text = "Item 278"
        '
        'ToolStripMenuItem279
        '
        Me.ToolStripMenuItem279.Name = "ToolStripMenuItem279"
        Me.ToolStripMenuItem279.Text = "Item 279"
        '
        'ToolStripMenuItem280
        '
        Me.ToolStripMenuItem280.Name = "ToolStripMenuItem280"
        Me.ToolStripMenuItem280.Text = "Item 280"
        '
        'ToolStripMenuItem281
        '
        Me.ToolStripMenuItem281.Name = "ToolStripMenuItem281"
        Me.ToolStripMenuItem281.Text = "Item 281"
        '
        'ToolStripMenuItem282
        '
        Me.ToolStripMenuItem282.Name = "ToolStripMenuItem282"
        Me.ToolStripMenuItem282.Text = "Item 282"
        '
        'ToolStripMenuItem283
        '
        Me.ToolStripMenuItem283.Name = "ToolStripMenuItem283"
        Me.ToolStripMenuItem283.Text = "Item 283"
        '
        'ToolStripMenuItem284
        '
        Me.ToolStripMenuItem284.Name = "ToolStripMenuItem284"
        Me.ToolStripMenuItem284.Text = "Item 284"
        '
        'ToolStripMenuItem285
        '
        Me.ToolStripMenuItem285.Name = "ToolStripMenuItem285"
        Me.ToolStripMenuItem285.Text = "Item 285"
        '
        'ToolStripMenuItem287
        '
        Me.ToolStripMenuItem287.Name = "ToolStripMenuItem287"
        Me.ToolStripMenuItem287.Text = "Item 287"
        '
        'ToolStripMenuItem288
        '
        Me.ToolStripMenuItem288.Name = "ToolStripMenuItem288"
        Me.ToolStripMenuItem288.Text = "Item 288"
        '
        'ToolStripMenuItem307
        '
        Me.ToolStripMenuItem307.Name = "ToolStripMenuItem307"
        Me.ToolStripMenuItem307.Text = "Item 307"
        '
        'ToolStripMenuItem308
        '
        Me.ToolStripMenuItem308.Name = "ToolStripMenuItem308"
        Me.ToolStripMenuItem308.Text = "Item 308"
        '
        'ToolStripMenuItem309
        '
        Me.ToolStripMenuItem309.Name = "ToolStripMenuItem309"
        Me.ToolStripMenuItem309.Text = "Item 309"
        '
        'ToolStripMenuItem310
        '
        Me.ToolStripMenuItem310.Name = "ToolStripMenuItem310"
        Me.ToolStripMenuItem310.Text = "Item 310"
        '
        'ToolStripMenuItem311
        '
        Me.ToolStripMenuItem311.Name = "ToolStripMenuItem311"
        Me.ToolStripMenuItem311.Text = "Item 311"
        '
        'ToolStripMenuItem312
        '
        Me.ToolStripMenuItem312.Name = "ToolStripMenuItem312"
        Me.ToolStripMenuItem312.Text = "Item 312"
        '
        'ToolStripMenuItem313
        '
        Me.ToolStripMenuItem313.Name = "ToolStripMenuItem313"
        Me.ToolStripMenuItem313.Text = "Item 313"
        '
        'ToolStripMenuItem314
        '
        Me.ToolStripMenuItem314.Name = "ToolStripMenuItem314"
        Me.ToolStripMenuItem314.Text = "Item 314"
        '
        'ToolStripMenuItem315
        '
        Me.ToolStripMenuItem315.Name = "ToolStripMenuItem315"
        Me.ToolStripMenuItem315.Text = "Item 315"
        '
        'ToolStripMenuItem316
        '
        Me.ToolStripMenuItem316.Name = "ToolStripMenuItem316"
        Me.ToolStripMenuItem316.Text = "Item 316"
        '
        'ToolStripMenuItem317
        '
        Me.ToolStripMenuItem317.Name = "ToolStripMenuItem317"
        Me.ToolStripMenuItem317.Text = "Item 317"
        '
        'ToolStripMenuItem318
        '
        Me.ToolStripMenuItem318.Name = "ToolStripMenuItem318"
        Me.ToolStripMenuItem318.Text = "Item 318"
        '
        'ToolStripMenuItem319
        '
        Me.ToolStripMenuItem319.Name = "ToolStripMenuItem319"
        Me.ToolStripMenuItem319.Text = "Item 319"
        '
        'ToolStripMenuItem320
        '
        Me.ToolStripMenuItem320.Name = "ToolStripMenuItem320"
        Me.ToolStripMenuItem320.Text = "Item 320"
        '
        'ToolStripMenuItem321
        '
        Me.ToolStripMenuItem321.Name = "ToolStripMenuItem321"
        Me.ToolStripMenuItem321.Text = "Item 321"
        '
        'ToolStripMenuItem322
        '
        Me.ToolStripMenuItem322.Name = "ToolStripMenuItem322"
        Me.ToolStripMenuItem322.Text = "Item 322"
        '
        'ToolStripMenuItem323
        '
        Me.ToolStripMenuItem323.Name = "ToolStripMenuItem323"
        Me.ToolStripMenuItem323.Text = "Item 323"
        '
        'ToolStripMenuItem324
        '
        Me.ToolStripMenuItem324.Name = "ToolStripMenuItem324"
        Me.ToolStripMenuItem324.Text = "Item 324"
        '
        'ToolStripMenuItem325
        '
        Me.ToolStripMenuItem325.Name = "ToolStripMenuItem325"
        Me.ToolStripMenuItem325.Text = "Item 325"
        '
        'ToolStripMenuItem326
        '
        Me.ToolStripMenuItem326.Name = "ToolStripMenuItem326"
        Me.ToolStripMenuItem326.Text = "Item 326"
        '
        'ToolStripMenuItem327
        '
        Me.ToolStripMenuItem327.Name = "ToolStripMenuItem327"
        Me.ToolStripMenuItem327.Text = "Item 327"
        '
        'ToolStripMenuItem328
        '
        Me.ToolStripMenuItem328.Name = "ToolStripMenuItem328"
        Me.ToolStripMenuItem328.Text = "Item 328"
        '
        'ToolStripMenuItem329
        '
        Me.ToolStripMenuItem329.Name = "ToolStripMenuItem329"
        Me.ToolStripMenuItem329.Text = "Item 329"
        '
        'ToolStripMenuItem330
        '
        Me.ToolStripMenuItem330.Name = "ToolStripMenuItem330"
        Me.ToolStripMenuItem330.Text = "Item 330"
        '
        'ToolStripMenuItem331
        '
        Me.ToolStripMenuItem331.Name = "ToolStripMenuItem331"
        Me.ToolStripMenuItem331.Text = "Item 331"
        '
        'ToolStripMenuItem332
        '
        Me.ToolStripMenuItem332.Name = "ToolStripMenuItem332"
        Me.ToolStripMenuItem332.Text = "Item 332"
        '
        'ToolStripMenuItem333
        '
        Me.ToolStripMenuItem333.Name = "ToolStripMenuItem333"
        Me.ToolStripMenuItem333.Text = "Item 333"
        '
        'ToolStripMenuItem334
        '
        Me.ToolStripMenuItem334.Name = "ToolStripMenuItem334"
        Me.ToolStripMenuItem334.Text = "Item 334"
        '
        'ToolStripMenuItem335
        '
        Me.ToolStripMenuItem335.Name = "ToolStripMenuItem335"
        Me.ToolStripMenuItem335.Text = "Item 335"
        '
        'ToolStripMenuItem336
        '
        Me.ToolStripMenuItem336.Name = "ToolStripMenuItem336"
        Me.ToolStripMenuItem336.Text = "Item 336"
        '
        'ToolStripMenuItem337
        '
        Me.ToolStripMenuItem337.Name = "ToolStripMenuItem337"
        Me.ToolStripMenuItem337.Text = "Item 337"
        '
        'ToolStripMenuItem338
        '
        Me.ToolStripMenuItem338.Name = "ToolStripMenuItem338"
        Me.ToolStripMenuItem338.Text = "Item 338"
        '
        'ToolStripMenuItem339
        '
        Me.ToolStripMenuItem339.Name = "ToolStripMenuItem339"
        Me.ToolStripMenuItem339.Text = "Item 339"
        '
        'ToolStripMenuItem340
        '
        Me.ToolStripMenuItem340.Name = "ToolStripMenuItem340"
        Me.ToolStripMenuItem340.Text = "Item 340"
        '
        'ToolStripMenuItem341
        '
        Me.ToolStripMenuItem341.Name = "ToolStripMenuItem341"
        Me.ToolStripMenuItem341.Text = "Item 341"
        '
        'ToolStripMenuItem342
        '
        Me.ToolStripMenuItem342.Name = "ToolStripMenuItem342"
        Me.ToolStripMenuItem342.Text = "Item 342"
        '
        'ToolStripMenuItem343
        '
        Me.ToolStripMenuItem343.Name = "ToolStripMenuItem343"
        Me.ToolStripMenuItem343.Text = "Item 343"
        '
        'ToolStripMenuItem344
        '
        Me.ToolStripMenuItem344.Name = "ToolStripMenuItem344"
        Me.ToolStripMenuItem344.Text = "Item 344"
        '
        'ToolStripMenuItem345
        '
        Me.ToolStripMenuItem345.Name = "ToolStripMenuItem345"
        Me.ToolStripMenuItem345.Text = "Item 345"
        '
        'ToolStripMenuItem346
        '
        Me.ToolStripMenuItem346.Name = "ToolStripMenuItem346"
        Me.ToolStripMenuItem346.Text = "Item 346"
        '
        'ToolStripMenuItem347
        '
        Me.ToolStripMenuItem347.Name = "ToolStripMenuItem347"
        Me.ToolStripMenuItem347.Text = "Item 347"
        '
        'ToolStripMenuItem348
        '
        Me.ToolStripMenuItem348.Name = "ToolStripMenuItem348"
        Me.ToolStripMenuItem348.Text = "Item 348"
        '
        'ToolStripMenuItem349
        '
        Me.ToolStripMenuItem349.Name = "ToolStripMenuItem349"
        Me.ToolStripMenuItem349.Text = "Item 349"
        '
        'ToolStripMenuItem350
        '
        Me.ToolStripMenuItem350.Name = "ToolStripMenuItem350"
        Me.ToolStripMenuItem350.Text = "Item 350"
        '
        'ToolStripMenuItem351
        '
        Me.ToolStripMenuItem351.Name = "ToolStripMenuItem351"
        Me.ToolStripMenuItem351.Text = "Item 351"
        '
        'ToolStripMenuItem352
        '
        Me.ToolStripMenuItem352.Name = "ToolStripMenuItem352"
        Me.ToolStripMenuItem352.Text = "Item 352"
        '
        'ToolStripMenuItem353
        '
        Me.ToolStripMenuItem353.Name = "ToolStripMenuItem353"
        Me.ToolStripMenuItem353.Text = "Item 353"
        '
        'ToolStripMenuItem354
        '
        Me.ToolStripMenuItem354.Name = "ToolStripMenuItem354"
        Me.ToolStripMenuItem354.Text = "Item 354"
        '
        'ToolStripMenuItem355
        '
        Me.ToolStripMenuItem355.Name = "ToolStripMenuItem355"
        Me.ToolStripMenuItem355.Text = "Item 355"
        '
        'ToolStripMenuItem356
        '
        Me.ToolStripMenuItem356.Name = "ToolStripMenuItem356"
        Me.ToolStripMenuItem356.Text = "Item 356"
        '
        'ToolStripMenuItem357
        '
        Me.ToolStripMenuItem357.Name = "ToolStripMenuItem357"
        Me.ToolStripMenuItem357.Text = "Item 357"
        '
        'ToolStripMenuItem358
        '
        Me.ToolStripMenuItem358.Name = "ToolStripMenuItem358"
        Me.ToolStripMenuItem358.Text = "Item 358"
        '
        'ToolStripMenuItem359
        '
        Me.ToolStripMenuItem359.Name = "ToolStripMenuItem359"
        Me.ToolStripMenuItem359.Text = "Item 359"
        '
        'ToolStripMenuItem360
        '
        Me.ToolStripMenuItem360.Name = "ToolStripMenuItem360"
        Me.ToolStripMenuItem360.Text = "Item 360"
        '
        'ToolStripMenuItem361
        '
        Me.ToolStripMenuItem361.Name = "ToolStripMenuItem361"
        Me.ToolStripMenuItem361.Text = "Item 361"
        '
        'ToolStripMenuItem362
        '
        Me.ToolStripMenuItem362.Name = "ToolStripMenuItem362"
        Me.ToolStripMenuItem362.Text = "Item 362"
        '
        'ToolStripMenuItem363
        '
        Me.ToolStripMenuItem363.Name = "ToolStripMenuItem363"
        Me.ToolStripMenuItem363.Text = "Item 363"
        '
        'ToolStripMenuItem364
        '
        Me.ToolStripMenuItem364.Name = "ToolStripMenuItem364"
        Me.ToolStripMenuItem364.Text = "Item 364"
        '
        'ToolStripMenuItem365
        '
        Me.ToolStripMenuItem365.Name = "ToolStripMenuItem365"
        Me.ToolStripMenuItem365.Text = "Item 365"
        '
        'ToolStripMenuItem366
        '
        Me.ToolStripMenuItem366.Name = "ToolStripMenuItem366"
        Me.ToolStripMenuItem366.Text = "Item 366"
        '
        'ToolStripMenuItem367
        '
        Me.ToolStripMenuItem367.Name = "ToolStripMenuItem367"
        Me.ToolStripMenuItem367.Text = "Item 367"
        '
        'ToolStripMenuItem368
        '
        Me.ToolStripMenuItem368.Name = "ToolStripMenuItem368"
        Me.ToolStripMenuItem368.Text = "Item 368"
        '
        'ToolStripMenuItem369
        '
        Me.ToolStripMenuItem369.Name = "ToolStripMenuItem369"
        Me.ToolStripMenuItem369.Text = "Item 369"
        '
        'ToolStripMenuItem370
        '
        Me.ToolStripMenuItem370.Name = "ToolStripMenuItem370"
        Me.ToolStripMenuItem370.Text = "Item 370"
        '
        'ToolStripMenuItem371
        '
        Me.ToolStripMenuItem371.Name = "ToolStripMenuItem371"
        Me.ToolStripMenuItem371.Text = "Item 371"
        '
        'ToolStripMenuItem372
        '
        Me.ToolStripMenuItem372.Name = "ToolStripMenuItem372"
        Me.ToolStripMenuItem372.Text = "Item 372"
        '
        'ToolStripMenuItem373
        '
        Me.ToolStripMenuItem373.Name = "ToolStripMenuItem373"
        Me.ToolStripMenuItem373.Text = "Item 373"
        '
        'ToolStripMenuItem374
        '
        Me.ToolStripMenuItem374.Name = "ToolStripMenuItem374"
        Me.ToolStripMenuItem374.Text = "Item 374"
        '
        'ToolStripMenuItem375
        '
        Me.ToolStripMenuItem375.Name = "ToolStripMenuItem375"
        Me.ToolStripMenuItem375.Text = "Item 375"
        '
        'ToolStripMenuItem376
        '
        Me.ToolStripMenuItem376.Name = "ToolStripMenuItem376"
        Me.ToolStripMenuItem376.Text = "Item 376"
        '
        'ToolStripMenuItem377
        '
        Me.ToolStripMenuItem377.Name = "ToolStripMenuItem377"
        Me.ToolStripMenuItem377.Text = "Item 377"
        '
        'ToolStripMenuItem378
        '
        Me.ToolStripMenuItem378.Name = "ToolStripMenuItem378"
        Me.ToolStripMenuItem378.Text = "Item 378"
        '
        'ToolStripMenuItem379
        '
        Me.ToolStripMenuItem379.Name = "ToolStripMenuItem379"
        Me.ToolStripMenuItem379.Text = "Item 379"
        '
        'ToolStripMenuItem380
        '
        Me.ToolStripMenuItem380.Name = "ToolStripMenuItem380"
        Me.ToolStripMenuItem380.Text = "Item 380"
        '
        'ToolStripMenuItem381
        '
        Me.ToolStripMenuItem381.Name = "ToolStripMenuItem381"
        Me.ToolStripMenuItem381.Text = "Item 381"
        '
        'ToolStripMenuItem382
        '
        Me.ToolStripMenuItem382.Name = "ToolStripMenuItem382"
        Me.ToolStripMenuItem382.Text = "Item 382"
        '
        'ToolStripMenuItem383
        '
        Me.ToolStripMenuItem383.Name = "ToolStripMenuItem383"
        Me.ToolStripMenuItem383.Text = "Item 383"
        '
        'ToolStripMenuItem384
        '
        Me.ToolStripMenuItem384.Name = "ToolStripMenuItem384"
        Me.ToolStripMenuItem384.Text = "Item 384"
        '
        'ToolStripMenuItem385
        '
        Me.ToolStripMenuItem385.Name = "ToolStripMenuItem385"
        Me.ToolStripMenuItem385.Text = "Item 385"
        '
        'ToolStripMenuItem386
        '
        Me.ToolStripMenuItem386.Name = "ToolStripMenuItem386"
        Me.ToolStripMenuItem386.Text = "Item 386"
        '
        'ToolStripMenuItem387
        '
        Me.ToolStripMenuItem387.Name = "ToolStripMenuItem387"
        Me.ToolStripMenuItem387.Text = "Item 387"
        '
        'ToolStripMenuItem388
        '
        Me.ToolStripMenuItem388.Name = "ToolStripMenuItem388"
        Me.ToolStripMenuItem388.Text = "Item 388"
        '
        'ToolStripMenuItem389
        '
        Me.ToolStripMenuItem389.Name = "ToolStripMenuItem389"
        Me.ToolStripMenuItem389.Text = "Item 389"
        '
        'ToolStripMenuItem390
        '
        Me.ToolStripMenuItem390.Name = "ToolStripMenuItem390"
        Me.ToolStripMenuItem390.Text = "Item 390"
        '
        'ToolStripMenuItem391
        '
        Me.ToolStripMenuItem391.Name = "ToolStripMenuItem391"
        Me.ToolStripMenuItem391.Text = "Item 391"
        '
        'ToolStripMenuItem392
        '
        Me.ToolStripMenuItem392.Name = "ToolStripMenuItem392"
        Me.ToolStripMenuItem392.Text = "Item 392"
        '
        'ToolStripMenuItem393
        '
        Me.ToolStripMenuItem393.Name = "ToolStripMenuItem393"
        Me.ToolStripMenuItem393.Text = "Item 393"
        '
        'ToolStripMenuItem394
        '
        Me.ToolStripMenuItem394.Name = "ToolStripMenuItem394"
        Me.ToolStripMenuItem394.Text = "Item 394"
        '
        'ToolStripMenuItem395
        '
        Me.ToolStripMenuItem395.Name = "ToolStripMenuItem395"
        Me.ToolStripMenuItem395.Text = "Item 395"
        '
        'ToolStripMenuItem396
        '
        Me.ToolStripMenuItem396.Name = "ToolStripMenuItem396"
        Me.ToolStripMenuItem396.Text = "Item 396"
        '
        'ToolStripMenuItem397
        '
        Me.ToolStripMenuItem397.Name = "ToolStripMenuItem397"
        Me.ToolStripMenuItem397.Text = "Item 397"
        '
        'ToolStripMenuItem398
        '
        Me.ToolStripMenuItem398.Name = "ToolStripMenuItem398"
        Me.ToolStripMenuItem398.Text = "Item 398"
        '
        'ToolStripMenuItem399
        '
        Me.ToolStripMenuItem399.Name = "ToolStripMenuItem399"
        Me.ToolStripMenuItem399.Text = "Item 399"
        '
        'ToolStripMenuItem400
        '
        Me.ToolStripMenuItem400.Name = "ToolStripMenuItem400"
        Me.ToolStripMenuItem400.Text = "Item 400"
        '
        'ToolStripMenuItem401
        '
        Me.ToolStripMenuItem401.Name = "ToolStripMenuItem401"
        Me.ToolStripMenuItem401.Text = "Item 401"
        '
        'ToolStripMenuItem402
        '
        Me.ToolStripMenuItem402.Name = "ToolStripMenuItem402"
        Me.ToolStripMenuItem402.Text = "Item 402"
        '
        'ToolStripMenuItem403
        '
        Me.ToolStripMenuItem403.Name = "ToolStripMenuItem403"
        Me.ToolStripMenuItem403.Text = "Item 403"
        '
        'ToolStripMenuItem404
        '
        Me.ToolStripMenuItem404.Name = "ToolStripMenuItem404"
        Me.ToolStripMenuItem404.Text = "Item 404"
        '
        'ToolStripMenuItem405
        '
        Me.ToolStripMenuItem405.Name = "ToolStripMenuItem405"
        Me.ToolStripMenuItem405.Text = "Item 405"
        '
        'ToolStripMenuItem406
        '
        Me.ToolStripMenuItem406.Name = "ToolStripMenuItem406"
        Me.ToolStripMenuItem406.Text = "Item 406"
        '
        'ToolStripMenuItem407
        '
        Me.ToolStripMenuItem407.Name = "ToolStripMenuItem407"
        Me.ToolStripMenuItem407.Text = "Item 407"
        '
        'ToolStripMenuItem408
        '
        Me.ToolStripMenuItem408.Name = "ToolStripMenuItem408"
        Me.ToolStripMenuItem408.Text = "Item 408"
        '
        'ToolStripMenuItem409
        '
        Me.ToolStripMenuItem409.Name = "ToolStripMenuItem409"
        Me.ToolStripMenuItem409.Text = "Item 409"
        '
        'ToolStripMenuItem410
        '
        Me.ToolStripMenuItem410.Name = "ToolStripMenuItem410"
        Me.ToolStripMenuItem410.Text = "Item 410"
        '
        'ToolStripMenuItem411
        '
        Me.ToolStripMenuItem411.Name = "ToolStripMenuItem411"
        Me.ToolStripMenuItem411.Text = "Item 411"
        '
        'ToolStripMenuItem412
        '
        Me.ToolStripMenuItem412.Name = "ToolStripMenuItem412"
        Me.ToolStripMenuItem412.Text = "Item 412"
        '
        'ToolStripMenuItem413
        '
        Me.ToolStripMenuItem413.Name = "ToolStripMenuItem413"
        Me.ToolStripMenuItem413.Text = "Item 413"
        '
        'ToolStripMenuItem414
        '
        Me.ToolStripMenuItem414.Name = "ToolStripMenuItem414"
        Me.ToolStripMenuItem414.Text = "Item 414"
        '
        'ToolStripMenuItem415
        '
        Me.ToolStripMenuItem415.Name = "ToolStripMenuItem415"
        Me.ToolStripMenuItem415.Text = "Item 415"
        '
        'ToolStripMenuItem416
        '
        Me.ToolStripMenuItem416.Name = "ToolStripMenuItem416"
        Me.ToolStripMenuItem416.Text = "Item 416"
        '
        'ToolStripMenuItem417
        '
        Me.ToolStripMenuItem417.Name = "ToolStripMenuItem417"
        Me.ToolStripMenuItem417.Text = "Item 417"
        '
        'ToolStripMenuItem418
        '
        Me.ToolStripMenuItem418.Name = "ToolStripMenuItem418"
        Me.ToolStripMenuItem418.Text = "Item 418"
        '
        'ToolStripMenuItem419
        '
        Me.ToolStripMenuItem419.Name = "ToolStripMenuItem419"
        Me.ToolStripMenuItem419.Text = "Item 419"
        '
        'ToolStripMenuItem420
        '
        Me.ToolStripMenuItem420.Name = "ToolStripMenuItem420"
        Me.ToolStripMenuItem420.Text = "Item 420"
        '
        'ToolStripMenuItem421
        '
        Me.ToolStripMenuItem421.Name = "ToolStripMenuItem421"
        Me.ToolStripMenuItem421.Text = "Item 421"
        '
        'ToolStripMenuItem422
        '
        Me.ToolStripMenuItem422.Name = "ToolStripMenuItem422"
        Me.ToolStripMenuItem422.Text = "Item 422"
        '
        'ToolStripMenuItem423
        '
        Me.ToolStripMenuItem423.Name = "ToolStripMenuItem423"
        Me.ToolStripMenuItem423.Text = "Item 423"
        '
        'ToolStripMenuItem424
        '
        Me.ToolStripMenuItem424.Name = "ToolStripMenuItem424"
        Me.ToolStripMenuItem424.Text = "Item 424"
        '
        'ToolStripMenuItem425
        '
        Me.ToolStripMenuItem425.Name = "ToolStripMenuItem425"
        Me.ToolStripMenuItem425.Text = "Item 425"
        '
        'ToolStripMenuItem426
        '
        Me.ToolStripMenuItem426.Name = "ToolStripMenuItem426"
        Me.ToolStripMenuItem426.Text = "Item 426"
        '
        'ToolStripMenuItem427
        '
        Me.ToolStripMenuItem427.Name = "ToolStripMenuItem427"
        Me.ToolStripMenuItem427.Text = "Item 427"
        '
        'ToolStripMenuItem428
        '
        Me.ToolStripMenuItem428.Name = "ToolStripMenuItem428"
        Me.ToolStripMenuItem428.Text = "Item 428"
        '
        'ToolStripMenuItem429
        '
        Me.ToolStripMenuItem429.Name = "ToolStripMenuItem429"
        Me.ToolStripMenuItem429.Text = "Item 429"
        '
        'ToolStripMenuItem430
        '
        Me.ToolStripMenuItem430.Name = "ToolStripMenuItem430"
        Me.ToolStripMenuItem430.Text = "Item 430"
        '
        'ToolStripMenuItem431
        '
        Me.ToolStripMenuItem431.Name = "ToolStripMenuItem431"
        Me.ToolStripMenuItem431.Text = "Item 431"
        '
        'ToolStripMenuItem432
        '
        Me.ToolStripMenuItem432.Name = "ToolStripMenuItem432"
        Me.ToolStripMenuItem432.Text = "Item 432"
        '
        'ToolStripMenuItem433
        '
        Me.ToolStripMenuItem433.Name = "ToolStripMenuItem433"
        Me.ToolStripMenuItem433.Text = "Item 433"
        '
        'ToolStripMenuItem434
        '
        Me.ToolStripMenuItem434.Name = "ToolStripMenuItem434"
        Me.ToolStripMenuItem434.Text = "Item 434"
        '
        'ToolStripMenuItem435
        '
        Me.ToolStripMenuItem435.Name = "ToolStripMenuItem435"
        Me.ToolStripMenuItem435.Text = "Item 435"
        '
        'ToolStripMenuItem436
        '
        Me.ToolStripMenuItem436.Name = "ToolStripMenuItem436"
        Me.ToolStripMenuItem436.Text = "Item 436"
        '
        'ToolStripMenuItem437
        '
        Me.ToolStripMenuItem437.Name = "ToolStripMenuItem437"
        Me.ToolStripMenuItem437.Text = "Item 437"
        '
        'ToolStripMenuItem438
        '
        Me.ToolStripMenuItem438.Name = "ToolStripMenuItem438"
        Me.ToolStripMenuItem438.Text = "Item 438"
        '
        'ToolStripMenuItem439
        '
        Me.ToolStripMenuItem439.Name = "ToolStripMenuItem439"
        Me.ToolStripMenuItem439.Text = "Item 439"
        '
        'ToolStripMenuItem440
        '
        Me.ToolStripMenuItem440.Name = "ToolStripMenuItem440"
        Me.ToolStripMenuItem440.Text = "Item 440"
        '
        'ToolStripMenuItem441
        '
        Me.ToolStripMenuItem441.Name = "ToolStripMenuItem441"
        Me.ToolStripMenuItem441.Text = "Item 441"
        '
        'ToolStripMenuItem442
        '
        Me.ToolStripMenuItem442.Name = "ToolStripMenuItem442"
        Me.ToolStripMenuItem442.Text = "Item 442"
        '
        'ToolStripMenuItem443
        '
        Me.ToolStripMenuItem443.Name = "ToolStripMenuItem443"
        Me.ToolStripMenuItem443.Text = "Item 443"
        '
        'ToolStripMenuItem444
        '
        Me.ToolStripMenuItem444.Name = "ToolStripMenuItem444"
        Me.ToolStripMenuItem444.Text = "Item 444"
        '
        'ToolStripMenuItem445
        '
        Me.ToolStripMenuItem445.Name = "ToolStripMenuItem445"
        Me.ToolStripMenuItem445.Text = "Item 445"
        '
        'ToolStripMenuItem446
        '
        Me.ToolStripMenuItem446.Name = "ToolStripMenuItem446"
        Me.ToolStripMenuItem446.Text = "Item 446"
        '
        'ToolStripMenuItem447
        '
        Me.ToolStripMenuItem447.Name = "ToolStripMenuItem447"
        Me.ToolStripMenuItem447.Text = "Item 447"
        '
        'ToolStripMenuItem448
        '
        Me.ToolStripMenuItem448.Name = "ToolStripMenuItem448"
        Me.ToolStripMenuItem448.Text = "Item 448"
        '
        'ToolStripMenuItem449
        '
        Me.ToolStripMenuItem449.Name = "ToolStripMenuItem449"
        Me.ToolStripMenuItem449.Text = "Item 449"
        '
        'ToolStripMenuItem450
        '
        Me.ToolStripMenuItem450.Name = "ToolStripMenuItem450"
        Me.ToolStripMenuItem450.Text = "Item 450"
        '
        'ToolStripMenuItem451
        '
        Me.ToolStripMenuItem451.Name = "ToolStripMenuItem451"
        Me.ToolStripMenuItem451.Text = "Item 451"
        '
        'ToolStripMenuItem452
        '
        Me.ToolStripMenuItem452.Name = "ToolStripMenuItem452"
        Me.ToolStripMenuItem452.Text = "Item 452"
        '
        'ToolStripMenuItem453
        '
        Me.ToolStripMenuItem453.Name = "ToolStripMenuItem453"
        Me.ToolStripMenuItem453.Text = "Item 453"
        '
        'ToolStripMenuItem454
        '
        Me.ToolStripMenuItem454.Name = "ToolStripMenuItem454"
        Me.ToolStripMenuItem454.Text = "Item 454"
        '
        'ToolStripMenuItem455
        '
        Me.ToolStripMenuItem455.Name = "ToolStripMenuItem455"
        Me.ToolStripMenuItem455.Text = "Item 455"
        '
        'ToolStripMenuItem456
        '
        Me.ToolStripMenuItem456.Name = "ToolStripMenuItem456"
        Me.ToolStripMenuItem456.Text = "Item 456"
        '
        'ToolStripMenuItem271
        '
        Me.ToolStripMenuItem271.Name = "ToolStripMenuItem271"
        Me.ToolStripMenuItem271.Text = "Item 271"
        '
        'ToolStripMenuItem269
        '
        Me.ToolStripMenuItem269.Name = "ToolStripMenuItem269"
        Me.ToolStripMenuItem269.Text = "Item 269"
        '
        'ToolStripMenuItem177
        '
        Me.ToolStripMenuItem177.Name = "ToolStripMenuItem177"
        Me.ToolStripMenuItem177.Text = "Item 177"
        '
        'ToolStripMenuItem185
        '
        Me.ToolStripMenuItem185.Name = "ToolStripMenuItem185"
        Me.ToolStripMenuItem185.Text = "Item 185"
        '
        'ToolStripMenuItem178
        '
        Me.ToolStripMenuItem178.Name = "ToolStripMenuItem178"
        Me.ToolStripMenuItem178.Text = "Item 178"
        '
        'ToolStripMenuItem176
        '
        Me.ToolStripMenuItem176.Name = "ToolStripMenuItem176"
        Me.ToolStripMenuItem176.Text = "Item 176"
        '
        'ToolStripMenuItem175
        '
        Me.ToolStripMenuItem175.Name = "ToolStripMenuItem175"
        Me.ToolStripMenuItem175.Text = "Item 175"
        '
        'ToolStripMenuItem172
        '
        Me.ToolStripMenuItem172.Name = "ToolStripMenuItem172"
        Me.ToolStripMenuItem172.Text = "Item 172"
        '
        'ToolStripMenuItem173
        '
        Me.ToolStripMenuItem173.Name = "ToolStripMenuItem173"
        Me.ToolStripMenuItem173.Text = "Item 173"
        '
        'ToolStripMenuItem179
        '
        Me.ToolStripMenuItem179.Name = "ToolStripMenuItem179"
        Me.ToolStripMenuItem179.Text = "Item 179"
        '
        'ToolStripMenuItem180
        '
        Me.ToolStripMenuItem180.Name = "ToolStripMenuItem180"
        Me.ToolStripMenuItem180.Text = "Item 180"
        '
        'ToolStripMenuItem181
        '
        Me.ToolStripMenuItem181.Name = "ToolStripMenuItem181"
        Me.ToolStripMenuItem181.Text = "Item 181"
        '
        'ToolStripMenuItem182
        '
        Me.ToolStripMenuItem182.Name = "ToolStripMenuItem182"
        Me.ToolStripMenuItem182.Text = "Item 182"
        '
        'ToolStripMenuItem183
        '
        Me.ToolStripMenuItem183.Name = "ToolStripMenuItem183"
        Me.ToolStripMenuItem183.Text = "Item 183"
        '
        'ToolStripMenuItem184
        '
        Me.ToolStripMenuItem184.Name = "ToolStripMenuItem184"
        Me.ToolStripMenuItem184.Text = "Item 184"
        '
        'ToolStripMenuItem187
        '
        Me.ToolStripMenuItem187.Name = "ToolStripMenuItem187"
        Me.ToolStripMenuItem187.Text = "Item 187"
        '
        'ToolStripMenuItem186
        '
        Me.ToolStripMenuItem186.Name = "ToolStripMenuItem186"
        Me.ToolStripMenuItem186.Text = "Item 186"
        '
        'ToolStripMenuItem188
        '
        Me.ToolStripMenuItem188.Name = "ToolStripMenuItem188"
        Me.ToolStripMenuItem188.Text = "Item 188"
        '
        'ToolStripMenuItem174
        '
        Me.ToolStripMenuItem174.Name = "ToolStripMenuItem174"
        Me.ToolStripMenuItem174.Text = "Item 174"
        '
        'ToolStripMenuItem171
        '
        Me.ToolStripMenuItem171.Name = "ToolStripMenuItem171"
        Me.ToolStripMenuItem171.Text = "Item 171"
        '
        'ToolStripMenuItem169
        '
        Me.ToolStripMenuItem169.Name = "ToolStripMenuItem169"
        Me.ToolStripMenuItem169.Text = "Item 169"
        '
        'ToolStripMenuItem141
        '
        Me.ToolStripMenuItem141.Name = "ToolStripMenuItem141"
        Me.ToolStripMenuItem141.Text = "Item 141"
        '
        'ToolStripMenuItem144
        '
        Me.ToolStripMenuItem144.Name = "ToolStripMenuItem144"
        Me.ToolStripMenuItem144.Text = "Item 144"
        '
        'ToolStripMenuItem142
        '
        Me.ToolStripMenuItem142.Name = "ToolStripMenuItem142"
        Me.ToolStripMenuItem142.Text = "Item 142"
        '
        'ToolStripMenuItem140
        '
        Me.ToolStripMenuItem140.Name = "ToolStripMenuItem140"
        Me.ToolStripMenuItem140.Text = "Item 140"
        '
        'ToolStripMenuItem138
        '
        Me.ToolStripMenuItem138.Name = "ToolStripMenuItem138"
        Me.ToolStripMenuItem138.Text = "Item 138"
        '
        'ToolStripMenuItem136
        '
        Me.ToolStripMenuItem136.Name = "ToolStripMenuItem136"
        Me.ToolStripMenuItem136.Text = "Item 136"
        '
        'ToolStripMenuItem139
        '
        Me.ToolStripMenuItem139.Name = "ToolStripMenuItem139"
        Me.ToolStripMenuItem139.Text = "Item 139"
        '
        'ToolStripMenuItem143
        '
        Me.ToolStripMenuItem143.Name = "ToolStripMenuItem143"
        Me.ToolStripMenuItem143.Text = "Item 143"
        '
        'ToolStripMenuItem146
        '
        Me.ToolStripMenuItem146.Name = "ToolStripMenuItem146"
        Me.ToolStripMenuItem146.Text = "Item 146"
        '
        'ToolStripMenuItem167
        '
        Me.ToolStripMenuItem167.Name = "ToolStripMenuItem167"
        Me.ToolStripMenuItem167.Text = "Item 167"
        '
        'ToolStripMenuItem170
        '
        Me.ToolStripMenuItem170.Name = "ToolStripMenuItem170"
        Me.ToolStripMenuItem170.Text = "Item 170"
        '
        'ToolStripMenuItem168
        '
        Me.ToolStripMenuItem168.Name = "ToolStripMenuItem168"
        Me.ToolStripMenuItem168.Text = "Item 168"
        '
        'ToolStripMenuItem149
        '
        Me.ToolStripMenuItem149.Name = "ToolStripMenuItem149"
        Me.ToolStripMenuItem149.Text = "Item 149"
        '
        'ToolStripMenuItem147
        '
        Me.ToolStripMenuItem147.Name = "ToolStripMenuItem147"
        Me.ToolStripMenuItem147.Text = "Item 147"
        '
        'ToolStripMenuItem145
        '
        Me.ToolStripMenuItem145.Name = "ToolStripMenuItem145"
        Me.ToolStripMenuItem145.Text = "Item 145"
        '
        'ToolStripMenuItem148
        '
        Me.ToolStripMenuItem148.Name = "ToolStripMenuItem148"
        Me.ToolStripMenuItem148.Text = "Item 148"
        '
        'ToolStripMenuItem150
        '
        Me.ToolStripMenuItem150.Name = "ToolStripMenuItem150"
        Me.ToolStripMenuItem150.Text = "Item 150"
        '
        'ToolStripMenuItem151
        '
        Me.ToolStripMenuItem151.Name = "ToolStripMenuItem151"
        Me.ToolStripMenuItem151.Text = "Item 151"
        '
        'ToolStripMenuItem152
        '
        Me.ToolStripMenuItem152.Name = "ToolStripMenuItem152"
        Me.ToolStripMenuItem152.Text = "Item 152"
        '
        'ToolStripMenuItem153
        '
        Me.ToolStripMenuItem153.Name = "ToolStripMenuItem153"
        Me.ToolStripMenuItem153.Text = "Item 153"
        '
        'ToolStripMenuItem154
        '
        Me.ToolStripMenuItem154.Name = "ToolStripMenuItem154"
        Me.ToolStripMenuItem154.Text = "Item 154"
        '
        'ToolStripMenuItem155
        '
        Me.ToolStripMenuItem155.Name = "ToolStripMenuItem155"
        Me.ToolStripMenuItem155.Text = "Item 155"
        '
        'ToolStripMenuItem156
        '
        Me.ToolStripMenuItem156.Name = "ToolStripMenuItem156"
        Me.ToolStripMenuItem156.Text = "Item 156"
        '
        'ToolStripMenuItem157
        '
        Me.ToolStripMenuItem157.Name = "ToolStripMenuItem157"
        Me.ToolStripMenuItem157.Text = "Item 157"
        '
        'ToolStripMenuItem158
        '
        Me.ToolStripMenuItem158.Name = "ToolStripMenuItem158"
        Me.ToolStripMenuItem158.Text = "Item 158"
        '
        'ToolStripMenuItem159
        '
        Me.ToolStripMenuItem159.Name = "ToolStripMenuItem159"
        Me.ToolStripMenuItem159.Text = "Item 159"
        '
        'ToolStripMenuItem160
        '
        Me.ToolStripMenuItem160.Name = "ToolStripMenuItem160"
        Me.ToolStripMenuItem160.Text = "Item 160"
        '
        'ToolStripMenuItem161
        '
        Me.ToolStripMenuItem161.Name = "ToolStripMenuItem161"
        Me.ToolStripMenuItem161.Text = "Item 161"
        '
        'ToolStripMenuItem162
        '
        Me.ToolStripMenuItem162.Name = "ToolStripMenuItem162"
        Me.ToolStripMenuItem162.Text = "Item 162"
        '
        'ToolStripMenuItem163
        '
        Me.ToolStripMenuItem163.Name = "ToolStripMenuItem163"
        Me.ToolStripMenuItem163.Text = "Item 163"
        '
        'ToolStripMenuItem164
        '
        Me.ToolStripMenuItem164.Name = "ToolStripMenuItem164"
        Me.ToolStripMenuItem164.Text = "Item 164"
        '
        'ToolStripMenuItem165
        '
        Me.ToolStripMenuItem165.Name = "ToolStripMenuItem165"
        Me.ToolStripMenuItem165.Text = "Item 165"
        '
        'ToolStripMenuItem166
        '
        Me.ToolStripMenuItem166.Name = "ToolStripMenuItem166"
        Me.ToolStripMenuItem166.Text = "Item 166"
        '
        'ToolStripMenuItem208
        '
        Me.ToolStripMenuItem208.Name = "ToolStripMenuItem208"
        Me.ToolStripMenuItem208.Text = "Item 208"
        '
        'ToolStripMenuItem207
        '
        Me.ToolStripMenuItem207.Name = "ToolStripMenuItem207"
        Me.ToolStripMenuItem207.Text = "Item 207"
        '
        'ToolStripMenuItem206
        '
        Me.ToolStripMenuItem206.Name = "ToolStripMenuItem206"
        Me.ToolStripMenuItem206.Text = "Item 206"
        '
        'ToolStripMenuItem204
        '
        Me.ToolStripMenuItem204.Name = "ToolStripMenuItem204"
        Me.ToolStripMenuItem204.Text = "Item 204"
        '
        'ToolStripMenuItem193
        '
        Me.ToolStripMenuItem193.Name = "ToolStripMenuItem193"
        Me.ToolStripMenuItem193.Text = "Item 193"
        '
        'ToolStripMenuItem196
        '
        Me.ToolStripMenuItem196.Name = "ToolStripMenuItem196"
        Me.ToolStripMenuItem196.Text = "Item 196"
        '
        'ToolStripMenuItem194
        '
        Me.ToolStripMenuItem194.Name = "ToolStripMenuItem194"
        Me.ToolStripMenuItem194.Text = "Item 194"
        '
        'ToolStripMenuItem192
        '
        Me.ToolStripMenuItem192.Name = "ToolStripMenuItem192"
        Me.ToolStripMenuItem192.Text = "Item 192"
        '
        'ToolStripMenuItem190
        '
        Me.ToolStripMenuItem190.Name = "ToolStripMenuItem190"
        Me.ToolStripMenuItem190.Text = "Item 190"
        '
        'ToolStripMenuItem189
        '
        Me.ToolStripMenuItem189.Name = "ToolStripMenuItem189"
        Me.ToolStripMenuItem189.Text = "Item 189"
        '
        'ToolStripMenuItem191
        '
        Me.ToolStripMenuItem191.Name = "ToolStripMenuItem191"
        Me.ToolStripMenuItem191.Text = "Item 191"
        '
        'ToolStripMenuItem195
        '
        Me.ToolStripMenuItem195.Name = "ToolStripMenuItem195"
        Me.ToolStripMenuItem195.Text = "Item 195"
        '
        'ToolStripMenuItem198
        '
        Me.ToolStripMenuItem198.Name = "ToolStripMenuItem198"
        Me.ToolStripMenuItem198.Text = "Item 198"
        '
        'ToolStripMenuItem202
        '
        Me.ToolStripMenuItem202.Name = "ToolStripMenuItem202"
        Me.ToolStripMenuItem202.Text = "Item 202"
        '
        'ToolStripMenuItem205
        '
        Me.ToolStripMenuItem205.Name = "ToolStripMenuItem205"
        Me.ToolStripMenuItem205.Text = "Item 205"
        '
        'ToolStripMenuItem203
        '
        Me.ToolStripMenuItem203.Name = "ToolStripMenuItem203"
        Me.ToolStripMenuItem203.Text = "Item 203"
        '
        'ToolStripMenuItem201
        '
        Me.ToolStripMenuItem201.Name = "ToolStripMenuItem201"
        Me.ToolStripMenuItem201.Text = "Item 201"
        '
        'ToolStripMenuItem199
        '
        Me.ToolStripMenuItem199.Name = "ToolStripMenuItem199"
        Me.ToolStripMenuItem199.Text = "Item 199"
        '
        'ToolStripMenuItem197
        '
        Me.ToolStripMenuItem197.Name = "ToolStripMenuItem197"
        Me.ToolStripMenuItem197.Text = "Item 197"
        '
        'ToolStripMenuItem200
        '
        Me.ToolStripMenuItem200.Name = "ToolStripMenuItem200"
        Me.ToolStripMenuItem200.Text = "Item 200"
        '
        'ToolStripMenuItem137
        '
        Me.ToolStripMenuItem137.Name = "ToolStripMenuItem137"
        Me.ToolStripMenuItem137.Text = "Item 137"
        '
        'ToolStripMenuItem135
        '
        Me.ToolStripMenuItem135.Name = "ToolStripMenuItem135"
        Me.ToolStripMenuItem135.Text = "Item 135"
        '
        'ToolStripMenuItem134
        '
        Me.ToolStripMenuItem134.Name = "ToolStripMenuItem134"
        Me.ToolStripMenuItem134.Text = "Item 134"
        '
        'ToolStripMenuItem128
        '
        Me.ToolStripMenuItem128.Name = "ToolStripMenuItem128"
        Me.ToolStripMenuItem128.Text = "Item 128"
        '
        'ToolStripMenuItem130
        '
        Me.ToolStripMenuItem130.Name = "ToolStripMenuItem130"
        Me.ToolStripMenuItem130.Text = "Item 130"
        '
        'ToolStripMenuItem129
        '
        Me.ToolStripMenuItem129.Name = "ToolStripMenuItem129"
        Me.ToolStripMenuItem129.Text = "Item 129"
        '
        'ToolStripMenuItem127
        '
        Me.ToolStripMenuItem127.Name = "ToolStripMenuItem127"
        Me.ToolStripMenuItem127.Text = "Item 127"
        '
        'ToolStripMenuItem119
        '
        Me.ToolStripMenuItem119.Name = "ToolStripMenuItem119"
        Me.ToolStripMenuItem119.Text = "Item 119"
        '
        'ToolStripMenuItem117
        '
        Me.ToolStripMenuItem117.Name = "ToolStripMenuItem117"
        Me.ToolStripMenuItem117.Text = "Item 117"
        '
        'ToolStripMenuItem120
        '
        Me.ToolStripMenuItem120.Name = "ToolStripMenuItem120"
        Me.ToolStripMenuItem120.Text = "Item 120"
        '
        'ToolStripMenuItem121
        '
        Me.ToolStripMenuItem121.Name = "ToolStripMenuItem121"
        Me.ToolStripMenuItem121.Text = "Item 121"
        '
        'ToolStripMenuItem122
        '
        Me.ToolStripMenuItem122.Name = "ToolStripMenuItem122"
        Me.ToolStripMenuItem122.Text = "Item 122"
        '
        'ToolStripMenuItem123
        '
        Me.ToolStripMenuItem123.Name = "ToolStripMenuItem123"
        Me.ToolStripMenuItem123.Text = "Item 123"
        '
        'ToolStripMenuItem124
        '
        Me.ToolStripMenuItem124.Name = "ToolStripMenuItem124"
        Me.ToolStripMenuItem124.Text = "Item 124"
        '
        'ToolStripMenuItem125
        '
        Me.ToolStripMenuItem125.Name = "ToolStripMenuItem125"
        Me.ToolStripMenuItem125.Text = "Item 125"
        '
        'ToolStripMenuItem126
        '
        Me.ToolStripMenuItem126.Name = "ToolStripMenuItem126"
        Me.ToolStripMenuItem126.Text = "Item 126"
        '
        'ToolStripMenuItem132
        '
        Me.ToolStripMenuItem132.Name = "ToolStripMenuItem132"
        Me.ToolStripMenuItem132.Text = "Item 132"
        '
        'ToolStripMenuItem131
        '
        Me.ToolStripMenuItem131.Name = "ToolStripMenuItem131"
        Me.ToolStripMenuItem131.Text = "Item 131"
        '
        'ToolStripMenuItem133
        '
        Me.ToolStripMenuItem133.Name = "ToolStripMenuItem133"
        Me.ToolStripMenuItem133.Text = "Item 133"
        '
        'ToolStripMenuItem118
        '
        Me.ToolStripMenuItem118.Name = "ToolStripMenuItem118"
        Me.ToolStripMenuItem118.Text = "Item 118"
        '
        'ToolStripMenuItem116
        '
        Me.ToolStripMenuItem116.Name = "ToolStripMenuItem116"
        Me.ToolStripMenuItem116.Text = "Item 116"
        '
        'ToolStripMenuItem114
        '
        Me.ToolStripMenuItem114.Name = "ToolStripMenuItem114"
        Me.ToolStripMenuItem114.Text = "Item 114"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Text = "Item 15"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Text = "Item 19"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Text = "Item 16"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Text = "Item 14"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Text = "Item 12"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Item 3"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Text = "Item 13"
        '
        'TextBox71
        '
        Me.TextBox71.Multiline = True
        Me.TextBox71.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox71.Location = New System.Drawing.Point(10, 10)
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.Size = New System.Drawing.Size(1150, 100)
        '
        'TextBox72
        '
        Me.TextBox72.Multiline = True
        Me.TextBox72.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox72.Location = New System.Drawing.Point(10, 120)
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Size = New System.Drawing.Size(1150, 100)
        '
        'TextBox73
        '
        Me.TextBox73.Multiline = True
        Me.TextBox73.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox73.Location = New System.Drawing.Point(10, 230)
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Size = New System.Drawing.Size(1150, 100)
        '
        'TextBox74
        '
        Me.TextBox74.Multiline = True
        Me.TextBox74.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox74.Location = New System.Drawing.Point(10, 340)
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Size = New System.Drawing.Size(1150, 100)
        '
        'TextBox75
        '
        Me.TextBox75.Multiline = True
        Me.TextBox75.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox75.Location = New System.Drawing.Point(10, 450)
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Size = New System.Drawing.Size(1150, 100)
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox_Tacho)
        Me.TabPage1.Controls.Add(Me.TextBox18)
        Me.TabPage1.Controls.Add(Me.PictureBox4)
        Me.TabPage1.Controls.Add(Me.PictureBox6)
        Me.TabPage1.Controls.Add(Me.PictureBox7)
        Me.TabPage1.Controls.Add(Me.PictureBox8)
        Me.TabPage1.Controls.Add(Me.TextBoxD02)
        Me.TabPage1.Controls.Add(Me.TextBoxD04)
        Me.TabPage1.Controls.Add(Me.TextBoxD18)
        Me.TabPage1.Controls.Add(Me.TextBoxD06)
        Me.TabPage1.Controls.Add(Me.Label92)
        Me.TabPage1.Controls.Add(Me.Label93)
        Me.TabPage1.Controls.Add(Me.Label94)
        Me.TabPage1.Controls.Add(Me.Label95)
        Me.TabPage1.Controls.Add(Me.Label96)
        Me.TabPage1.Controls.Add(Me.Label97)
        Me.TabPage1.Controls.Add(Me.TextBoxD16)
        Me.TabPage1.Controls.Add(Me.TextBoxD17)
        Me.TabPage1.Controls.Add(Me.TextBoxD01)
        Me.TabPage1.Controls.Add(Me.Label98)
        Me.TabPage1.Controls.Add(Me.TextBoxD03)
        Me.TabPage1.Controls.Add(Me.TextBoxD26)
        Me.TabPage1.Controls.Add(Me.TextBoxD50)
        Me.TabPage1.Controls.Add(Me.TextBoxD05)
        Me.TabPage1.Controls.Add(Me.TextBoxD12)
        Me.TabPage1.Controls.Add(Me.Label99)
        Me.TabPage1.Controls.Add(Me.Label100)
        Me.TabPage1.Controls.Add(Me.Label101)
        Me.TabPage1.Controls.Add(Me.Label102)
        Me.TabPage1.Controls.Add(Me.Label103)
        Me.TabPage1.Controls.Add(Me.Label104)
        Me.TabPage1.Controls.Add(Me.Label105)
        Me.TabPage1.Controls.Add(Me.Label106)
        Me.TabPage1.Controls.Add(Me.Label107)
        Me.TabPage1.Controls.Add(Me.Label108)
        Me.TabPage1.Controls.Add(Me.Label109)
        Me.TabPage1.Controls.Add(Me.Label110)
        Me.TabPage1.Controls.Add(Me.Label111)
        Me.TabPage1.Controls.Add(Me.Label112)
        Me.TabPage1.Controls.Add(Me.Label113)
        Me.TabPage1.Controls.Add(Me.Label114)
        Me.TabPage1.Controls.Add(Me.Label115)
        Me.TabPage1.Controls.Add(Me.Label116)
        Me.TabPage1.Controls.Add(Me.ShapeContainer1)
        Me.TabPage1.Controls.Add(Me.Label117)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.UseVisualStyleBackColor = True
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1172, 690)
        Me.TabPage1.Text = "Dashboard"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(1180, 716)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.UsernameTextBox)
        Me.TabPage2.Controls.Add(Me.PasswordLabel)
        Me.TabPage2.Controls.Add(Me.UsernameLabel)
        Me.TabPage2.Controls.Add(Me.Button_cont)
        Me.TabPage2.Controls.Add(Me.Label119)
        Me.TabPage2.Controls.Add(Me.PictureBox5)
        Me.TabPage2.Controls.Add(Me.LogoPictureBox)
        Me.TabPage2.Controls.Add(Me.PictureBox9)
        Me.TabPage2.Controls.Add(Me.Label120)
        Me.TabPage2.Controls.Add(Me.ComboBox_Year)
        Me.TabPage2.Controls.Add(Me.TextBox_Chassis)
        Me.TabPage2.Controls.Add(Me.TextBox_VIN)
        Me.TabPage2.Controls.Add(Me.Label121)
        Me.TabPage2.Controls.Add(Me.Label122)
        Me.TabPage2.Controls.Add(Me.ComboBox_Entry)
        Me.TabPage2.Controls.Add(Me.Label123)
        Me.TabPage2.Controls.Add(Me.TextBox_License)
        Me.TabPage2.Controls.Add(Me.Label134)
        Me.TabPage2.Controls.Add(Me.Cancel)
        Me.TabPage2.Controls.Add(Me.OK)
        Me.TabPage2.Controls.Add(Me.PasswordTextBox)
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1172, 690)
        Me.TabPage2.Text = "Login"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.PictureBox1)
        Me.TabPage3.Controls.Add(Me.TextBox1d)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.TextBox20d)
        Me.TabPage3.Controls.Add(Me.TextBox20g)
        Me.TabPage3.Controls.Add(Me.TextBox19d)
        Me.TabPage3.Controls.Add(Me.TextBox19g)
        Me.TabPage3.Controls.Add(Me.TextBox18d)
        Me.TabPage3.Controls.Add(Me.TextBox18g)
        Me.TabPage3.Controls.Add(Me.TextBox17d)
        Me.TabPage3.Controls.Add(Me.TextBox17g)
        Me.TabPage3.Controls.Add(Me.TextBox16d)
        Me.TabPage3.Controls.Add(Me.TextBox16g)
        Me.TabPage3.Controls.Add(Me.TextBox15d)
        Me.TabPage3.Controls.Add(Me.TextBox15g)
        Me.TabPage3.Controls.Add(Me.TextBox14d)
        Me.TabPage3.Controls.Add(Me.TextBox14g)
        Me.TabPage3.Controls.Add(Me.TextBox13d)
        Me.TabPage3.Controls.Add(Me.TextBox13g)
        Me.TabPage3.Controls.Add(Me.TextBox12d)
        Me.TabPage3.Controls.Add(Me.TextBox12g)
        Me.TabPage3.Controls.Add(Me.TextBox11d)
        Me.TabPage3.Controls.Add(Me.TextBox11g)
        Me.TabPage3.Controls.Add(Me.CheckBox13)
        Me.TabPage3.Controls.Add(Me.CheckBox11)
        Me.TabPage3.Controls.Add(Me.CheckBox10)
        Me.TabPage3.Controls.Add(Me.CheckBox9)
        Me.TabPage3.Controls.Add(Me.Button1)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.TextBox10d)
        Me.TabPage3.Controls.Add(Me.TextBox10g)
        Me.TabPage3.Controls.Add(Me.TextBox9d)
        Me.TabPage3.Controls.Add(Me.TextBox9g)
        Me.TabPage3.Controls.Add(Me.TextBox8d)
        Me.TabPage3.Controls.Add(Me.TextBox8g)
        Me.TabPage3.Controls.Add(Me.TextBox7d)
        Me.TabPage3.Controls.Add(Me.TextBox7g)
        Me.TabPage3.Controls.Add(Me.TextBox6d)
        Me.TabPage3.Controls.Add(Me.TextBox6g)
        Me.TabPage3.Controls.Add(Me.TextBox5d)
        Me.TabPage3.Controls.Add(Me.TextBox5g)
        Me.TabPage3.Controls.Add(Me.TextBox4d)
        Me.TabPage3.Controls.Add(Me.TextBox4g)
        Me.TabPage3.Controls.Add(Me.TextBox3d)
        Me.TabPage3.Controls.Add(Me.TextBox3g)
        Me.TabPage3.Controls.Add(Me.TextBox2d)
        Me.TabPage3.Controls.Add(Me.TextBox2g)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.CheckBox1)
        Me.TabPage3.Controls.Add(Me.CheckBox3)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label27)
        Me.TabPage3.Controls.Add(Me.ComboBox2)
        Me.TabPage3.Controls.Add(Me.blinkerbox)
        Me.TabPage3.Controls.Add(Me.PictureBox2)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Button_G)
        Me.TabPage3.Controls.Add(Me.Button_C)
        Me.TabPage3.Controls.Add(Me.Button_V)
        Me.TabPage3.Controls.Add(Me.MaskedTextBox1)
        Me.TabPage3.Controls.Add(Me.Button_3)
        Me.TabPage3.Controls.Add(Me.Button_2)
        Me.TabPage3.Controls.Add(Me.Button_1)
        Me.TabPage3.Controls.Add(Me.Button_6)
        Me.TabPage3.Controls.Add(Me.Button_5)
        Me.TabPage3.Controls.Add(Me.Button_4)
        Me.TabPage3.Controls.Add(Me.Button_9)
        Me.TabPage3.Controls.Add(Me.Button_8)
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.CheckBox17)
        Me.TabPage3.Controls.Add(Me.CheckBox16)
        Me.TabPage3.Controls.Add(Me.CheckBox15)
        Me.TabPage3.Controls.Add(Me.CheckBox14)
        Me.TabPage3.Controls.Add(Me.TextBox7)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Controls.Add(Me.TreeView1)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.TextBox2)
        Me.TabPage3.Controls.Add(Me.TextBox_CHASSISXR25)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.TextBox_VINXR25)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.TextBox_CARXR25)
        Me.TabPage3.Controls.Add(Me.TextBox6)
        Me.TabPage3.Controls.Add(Me.TextBox5)
        Me.TabPage3.Controls.Add(Me.TextBox4)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Controls.Add(Me.Button_star)
        Me.TabPage3.Controls.Add(Me.Button_0)
        Me.TabPage3.Controls.Add(Me.Button_fence)
        Me.TabPage3.Controls.Add(Me.TextBox11)
        Me.TabPage3.Controls.Add(Me.TextBox8)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.TextBox_FENIXXR25)
        Me.TabPage3.Controls.Add(Me.TextBox_ENGINEXR25)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.TextBox_YEARXR25)
        Me.TabPage3.Controls.Add(Me.TextBox10)
        Me.TabPage3.Controls.Add(Me.TextBox9)
        Me.TabPage3.Controls.Add(Me.CheckBox12)
        Me.TabPage3.Controls.Add(Me.Button_D)
        Me.TabPage3.Controls.Add(Me.PictureBox3)
        Me.TabPage3.Controls.Add(Me.TextBox1g)
        Me.TabPage3.Controls.Add(Me.Button_7)
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1172, 690)
        Me.TabPage3.Text = "XR25"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(120, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(440, 330)
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBoxP50)
        Me.TabPage4.Controls.Add(Me.TextBoxP35)
        Me.TabPage4.Controls.Add(Me.TextBoxP15)
        Me.TabPage4.Controls.Add(Me.TextBoxP13)
        Me.TabPage4.Controls.Add(Me.TextBoxP12)
        Me.TabPage4.Controls.Add(Me.TextBoxP06)
        Me.TabPage4.Controls.Add(Me.TextBoxP05)
        Me.TabPage4.Controls.Add(Me.TextBoxP30)
        Me.TabPage4.Controls.Add(Me.TextBoxP18)
        Me.TabPage4.Controls.Add(Me.TextBoxP31)
        Me.TabPage4.Controls.Add(Me.TextBoxP17)
        Me.TabPage4.Controls.Add(Me.TextBoxP16)
        Me.TabPage4.Controls.Add(Me.TextBoxP04)
        Me.TabPage4.Controls.Add(Me.TextBoxP03)
        Me.TabPage4.Controls.Add(Me.TextBoxP02)
        Me.TabPage4.Controls.Add(Me.TextBoxP01)
        Me.TabPage4.Controls.Add(Me.Label43)
        Me.TabPage4.Controls.Add(Me.Label44)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.Label47)
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.Label51)
        Me.TabPage4.Controls.Add(Me.AxMSChart51)
        Me.TabPage4.Controls.Add(Me.AxMSChart35)
        Me.TabPage4.Controls.Add(Me.AxMSChart31)
        Me.TabPage4.Controls.Add(Me.AxMSChart30)
        Me.TabPage4.Controls.Add(Me.Label52)
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.Label57)
        Me.TabPage4.Controls.Add(Me.Label58)
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Controls.Add(Me.AxMSChart18)
        Me.TabPage4.Controls.Add(Me.AxMSChart17)
        Me.TabPage4.Controls.Add(Me.AxMSChart16)
        Me.TabPage4.Controls.Add(Me.AxMSChart15)
        Me.TabPage4.Controls.Add(Me.AxMSChart13)
        Me.TabPage4.Controls.Add(Me.AxMSChart12)
        Me.TabPage4.Controls.Add(Me.AxMSChart6)
        Me.TabPage4.Controls.Add(Me.AxMSChart5)
        Me.TabPage4.Controls.Add(Me.AxMSChart4)
        Me.TabPage4.Controls.Add(Me.AxMSChart3)
        Me.TabPage4.Controls.Add(Me.AxMSChart2)
        Me.TabPage4.Controls.Add(Me.AxMSChart1)
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.TabPage4.Controls.Add(Me.Label64)
        Me.TabPage4.Controls.Add(Me.Label85)
        Me.TabPage4.Controls.Add(Me.Label86)
        Me.TabPage4.Controls.Add(Me.Label87)
        Me.TabPage4.Controls.Add(Me.Label88)
        Me.TabPage4.Controls.Add(Me.Label89)
        Me.TabPage4.Controls.Add(Me.Label90)
        Me.TabPage4.Controls.Add(Me.Label91)
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1172, 690)
        Me.TabPage4.Text = "Parameters"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label124)
        Me.TabPage5.Controls.Add(Me.TextBox_Kw)
        Me.TabPage5.Controls.Add(Me.TextBox_Ad)
        Me.TabPage5.Controls.Add(Me.Label125)
        Me.TabPage5.Controls.Add(Me.Label126)
        Me.TabPage5.Controls.Add(Me.ComboBox_Soft)
        Me.TabPage5.Controls.Add(Me.TextBox_Dialog)
        Me.TabPage5.Controls.Add(Me.TextBox_Obd_Blink)
        Me.TabPage5.Controls.Add(Me.Label127)
        Me.TabPage5.Controls.Add(Me.Label128)
        Me.TabPage5.Controls.Add(Me.TextBox_Bd)
        Me.TabPage5.Controls.Add(Me.TextBox_Description)
        Me.TabPage5.Controls.Add(Me.TextBox_Serial)
        Me.TabPage5.Controls.Add(Me.TextBox_Count)
        Me.TabPage5.Controls.Add(Me.TabControl2)
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.UseVisualStyleBackColor = True
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1172, 690)
        Me.TabPage5.Text = "OBD"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.TabControl3)
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1172, 690)
        Me.TabPage6.Text = "Fenix"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label118)
        Me.TabPage7.Controls.Add(Me.ComboBoxLOG)
        Me.TabPage7.Controls.Add(Me.Button4)
        Me.TabPage7.Controls.Add(Me.Button3)
        Me.TabPage7.Controls.Add(Me.Button2)
        Me.TabPage7.Controls.Add(Me.Button5)
        Me.TabPage7.Controls.Add(Me.TextBoxLOG)
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1172, 690)
        Me.TabPage7.Text = "Log"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.TextBox64)
        Me.TabPage8.Controls.Add(Me.TextBox65)
        Me.TabPage8.Controls.Add(Me.TextBox66)
        Me.TabPage8.Controls.Add(Me.TextBox67)
        Me.TabPage8.Controls.Add(Me.TextBox68)
        Me.TabPage8.Controls.Add(Me.TextBox69)
        Me.TabPage8.Controls.Add(Me.TextBox70)
        Me.TabPage8.Controls.Add(Me.MaskedTextBox2)
        Me.TabPage8.Controls.Add(Me.Button10)
        Me.TabPage8.Controls.Add(Me.Button11)
        Me.TabPage8.Controls.Add(Me.Button12)
        Me.TabPage8.Controls.Add(Me.Button13)
        Me.TabPage8.Controls.Add(Me.Button14)
        Me.TabPage8.Controls.Add(Me.Button15)
        Me.TabPage8.Controls.Add(Me.Button16)
        Me.TabPage8.Controls.Add(Me.Button17)
        Me.TabPage8.Controls.Add(Me.Button18)
        Me.TabPage8.Controls.Add(Me.ComboBox4)
        Me.TabPage8.Controls.Add(Me.Label65)
        Me.TabPage8.Controls.Add(Me.Label66)
        Me.TabPage8.Controls.Add(Me.Label67)
        Me.TabPage8.Controls.Add(Me.Label68)
        Me.TabPage8.Controls.Add(Me.Label69)
        Me.TabPage8.Controls.Add(Me.Label70)
        Me.TabPage8.Controls.Add(Me.Label71)
        Me.TabPage8.Controls.Add(Me.Label72)
        Me.TabPage8.Controls.Add(Me.Label73)
        Me.TabPage8.Controls.Add(Me.Label74)
        Me.TabPage8.Controls.Add(Me.Label75)
        Me.TabPage8.Controls.Add(Me.Label76)
        Me.TabPage8.Controls.Add(Me.Label77)
        Me.TabPage8.Controls.Add(Me.Label78)
        Me.TabPage8.Controls.Add(Me.Label79)
        Me.TabPage8.Controls.Add(Me.Label80)
        Me.TabPage8.Controls.Add(Me.Label81)
        Me.TabPage8.Controls.Add(Me.Label82)
        Me.TabPage8.Controls.Add(Me.Label83)
        Me.TabPage8.Controls.Add(Me.Label84)
        Me.TabPage8.Controls.Add(Me.MenuStrip2)
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.UseVisualStyleBackColor = True
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1172, 690)
        Me.TabPage8.Text = "Keypad 2"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.TextBox71)
        Me.TabPage9.Controls.Add(Me.TextBox72)
        Me.TabPage9.Controls.Add(Me.TextBox73)
        Me.TabPage9.Controls.Add(Me.TextBox74)
        Me.TabPage9.Controls.Add(Me.TextBox75)
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.UseVisualStyleBackColor = True
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(1172, 690)
        Me.TabPage9.Text = "Notes"
        '
        'TextBox1d
        '
        Me.TextBox1d.ReadOnly = True
        Me.TextBox1d.Location = New System.Drawing.Point(75, 24)
        Me.TextBox1d.Name = "TextBox1d"
        Me.TextBox1d.Size = New System.Drawing.Size(30, 20)
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(580, 510)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(49, 15)
        Me.Label26.Text = "Label26"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(580, 479)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 15)
        Me.Label25.Text = "Frames 2-4"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(79, 6)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(30, 15)
        Me.Label24.Text = "D"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(44, 6)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 15)
        Me.Label23.Text = "G"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 521)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(30, 15)
        Me.Label20.Text = "20"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 495)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(30, 15)
        Me.Label19.Text = "19"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 469)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 15)
        Me.Label18.Text = "18"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 443)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(30, 15)
        Me.Label17.Text = "17"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 417)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(30, 15)
        Me.Label16.Text = "16"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 391)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(30, 15)
        Me.Label15.Text = "15"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 365)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, 15)
        Me.Label14.Text = "14"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 339)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(30, 15)
        Me.Label13.Text = "13"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 313)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(30, 15)
        Me.Label12.Text = "12"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 287)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(30, 15)
        Me.Label11.Text = "11"
        '
        'TextBox20d
        '
        Me.TextBox20d.ReadOnly = True
        Me.TextBox20d.Location = New System.Drawing.Point(75, 518)
        Me.TextBox20d.Name = "TextBox20d"
        Me.TextBox20d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox20g
        '
        Me.TextBox20g.ReadOnly = True
        Me.TextBox20g.Location = New System.Drawing.Point(40, 518)
        Me.TextBox20g.Name = "TextBox20g"
        Me.TextBox20g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox19d
        '
        Me.TextBox19d.ReadOnly = True
        Me.TextBox19d.Location = New System.Drawing.Point(75, 492)
        Me.TextBox19d.Name = "TextBox19d"
        Me.TextBox19d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox19g
        '
        Me.TextBox19g.ReadOnly = True
        Me.TextBox19g.Location = New System.Drawing.Point(40, 492)
        Me.TextBox19g.Name = "TextBox19g"
        Me.TextBox19g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox18d
        '
        Me.TextBox18d.ReadOnly = True
        Me.TextBox18d.Location = New System.Drawing.Point(75, 466)
        Me.TextBox18d.Name = "TextBox18d"
        Me.TextBox18d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox18g
        '
        Me.TextBox18g.ReadOnly = True
        Me.TextBox18g.Location = New System.Drawing.Point(40, 466)
        Me.TextBox18g.Name = "TextBox18g"
        Me.TextBox18g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox17d
        '
        Me.TextBox17d.ReadOnly = True
        Me.TextBox17d.Location = New System.Drawing.Point(75, 440)
        Me.TextBox17d.Name = "TextBox17d"
        Me.TextBox17d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox17g
        '
        Me.TextBox17g.ReadOnly = True
        Me.TextBox17g.Location = New System.Drawing.Point(40, 440)
        Me.TextBox17g.Name = "TextBox17g"
        Me.TextBox17g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox16d
        '
        Me.TextBox16d.ReadOnly = True
        Me.TextBox16d.Location = New System.Drawing.Point(75, 414)
        Me.TextBox16d.Name = "TextBox16d"
        Me.TextBox16d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox16g
        '
        Me.TextBox16g.ReadOnly = True
        Me.TextBox16g.Location = New System.Drawing.Point(40, 414)
        Me.TextBox16g.Name = "TextBox16g"
        Me.TextBox16g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox15d
        '
        Me.TextBox15d.ReadOnly = True
        Me.TextBox15d.Location = New System.Drawing.Point(75, 388)
        Me.TextBox15d.Name = "TextBox15d"
        Me.TextBox15d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox15g
        '
        Me.TextBox15g.ReadOnly = True
        Me.TextBox15g.Location = New System.Drawing.Point(40, 388)
        Me.TextBox15g.Name = "TextBox15g"
        Me.TextBox15g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox14d
        '
        Me.TextBox14d.ReadOnly = True
        Me.TextBox14d.Location = New System.Drawing.Point(75, 362)
        Me.TextBox14d.Name = "TextBox14d"
        Me.TextBox14d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox14g
        '
        Me.TextBox14g.ReadOnly = True
        Me.TextBox14g.Location = New System.Drawing.Point(40, 362)
        Me.TextBox14g.Name = "TextBox14g"
        Me.TextBox14g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox13d
        '
        Me.TextBox13d.ReadOnly = True
        Me.TextBox13d.Location = New System.Drawing.Point(75, 336)
        Me.TextBox13d.Name = "TextBox13d"
        Me.TextBox13d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox13g
        '
        Me.TextBox13g.ReadOnly = True
        Me.TextBox13g.Location = New System.Drawing.Point(40, 336)
        Me.TextBox13g.Name = "TextBox13g"
        Me.TextBox13g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox12d
        '
        Me.TextBox12d.ReadOnly = True
        Me.TextBox12d.Location = New System.Drawing.Point(75, 310)
        Me.TextBox12d.Name = "TextBox12d"
        Me.TextBox12d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox12g
        '
        Me.TextBox12g.ReadOnly = True
        Me.TextBox12g.Location = New System.Drawing.Point(40, 310)
        Me.TextBox12g.Name = "TextBox12g"
        Me.TextBox12g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox11d
        '
        Me.TextBox11d.ReadOnly = True
        Me.TextBox11d.Location = New System.Drawing.Point(75, 284)
        Me.TextBox11d.Name = "TextBox11d"
        Me.TextBox11d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox11g
        '
        Me.TextBox11g.ReadOnly = True
        Me.TextBox11g.Location = New System.Drawing.Point(40, 284)
        Me.TextBox11g.Name = "TextBox11g"
        Me.TextBox11g.Size = New System.Drawing.Size(30, 20)
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.UseVisualStyleBackColor = True
        Me.CheckBox13.Location = New System.Drawing.Point(830, 196)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox13.Text = "KL pin 5 (Bendix ABS)"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.UseVisualStyleBackColor = True
        Me.CheckBox11.Location = New System.Drawing.Point(830, 174)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(149, 17)
        Me.CheckBox11.Text = "Fenix pin 4 (R25)"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.UseVisualStyleBackColor = True
        Me.CheckBox10.Location = New System.Drawing.Point(830, 152)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(135, 17)
        Me.CheckBox10.Text = "KL pin 1 (A4.1)"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.UseVisualStyleBackColor = True
        Me.CheckBox9.Location = New System.Drawing.Point(830, 130)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox9.Text = "Fenix pin 7 (MJ 3TA1)"
        '
        'Button1
        '
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Location = New System.Drawing.Point(1010, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 23)
        Me.Button1.Text = "Frames"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(790, 66)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(203, 15)
        Me.Label22.Text = "G, D, V, C, * for the command"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 261)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(30, 15)
        Me.Label10.Text = "10"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 235)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 15)
        Me.Label9.Text = "9"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 209)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 15)
        Me.Label8.Text = "8"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 15)
        Me.Label7.Text = "7"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 15)
        Me.Label6.Text = "6"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 15)
        Me.Label5.Text = "5"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 15)
        Me.Label4.Text = "4"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 15)
        Me.Label3.Text = "3"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 15)
        Me.Label2.Text = "2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 15)
        Me.Label1.Text = "1"
        '
        'TextBox10d
        '
        Me.TextBox10d.ReadOnly = True
        Me.TextBox10d.Location = New System.Drawing.Point(75, 258)
        Me.TextBox10d.Name = "TextBox10d"
        Me.TextBox10d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox10g
        '
        Me.TextBox10g.ReadOnly = True
        Me.TextBox10g.Location = New System.Drawing.Point(40, 258)
        Me.TextBox10g.Name = "TextBox10g"
        Me.TextBox10g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox9d
        '
        Me.TextBox9d.ReadOnly = True
        Me.TextBox9d.Location = New System.Drawing.Point(75, 232)
        Me.TextBox9d.Name = "TextBox9d"
        Me.TextBox9d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox9g
        '
        Me.TextBox9g.ReadOnly = True
        Me.TextBox9g.Location = New System.Drawing.Point(40, 232)
        Me.TextBox9g.Name = "TextBox9g"
        Me.TextBox9g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox8d
        '
        Me.TextBox8d.ReadOnly = True
        Me.TextBox8d.Location = New System.Drawing.Point(75, 206)
        Me.TextBox8d.Name = "TextBox8d"
        Me.TextBox8d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox8g
        '
        Me.TextBox8g.ReadOnly = True
        Me.TextBox8g.Location = New System.Drawing.Point(40, 206)
        Me.TextBox8g.Name = "TextBox8g"
        Me.TextBox8g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox7d
        '
        Me.TextBox7d.ReadOnly = True
        Me.TextBox7d.Location = New System.Drawing.Point(75, 180)
        Me.TextBox7d.Name = "TextBox7d"
        Me.TextBox7d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox7g
        '
        Me.TextBox7g.ReadOnly = True
        Me.TextBox7g.Location = New System.Drawing.Point(40, 180)
        Me.TextBox7g.Name = "TextBox7g"
        Me.TextBox7g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox6d
        '
        Me.TextBox6d.ReadOnly = True
        Me.TextBox6d.Location = New System.Drawing.Point(75, 154)
        Me.TextBox6d.Name = "TextBox6d"
        Me.TextBox6d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox6g
        '
        Me.TextBox6g.ReadOnly = True
        Me.TextBox6g.Location = New System.Drawing.Point(40, 154)
        Me.TextBox6g.Name = "TextBox6g"
        Me.TextBox6g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox5d
        '
        Me.TextBox5d.ReadOnly = True
        Me.TextBox5d.Location = New System.Drawing.Point(75, 128)
        Me.TextBox5d.Name = "TextBox5d"
        Me.TextBox5d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox5g
        '
        Me.TextBox5g.ReadOnly = True
        Me.TextBox5g.Location = New System.Drawing.Point(40, 128)
        Me.TextBox5g.Name = "TextBox5g"
        Me.TextBox5g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox4d
        '
        Me.TextBox4d.ReadOnly = True
        Me.TextBox4d.Location = New System.Drawing.Point(75, 102)
        Me.TextBox4d.Name = "TextBox4d"
        Me.TextBox4d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox4g
        '
        Me.TextBox4g.ReadOnly = True
        Me.TextBox4g.Location = New System.Drawing.Point(40, 102)
        Me.TextBox4g.Name = "TextBox4g"
        Me.TextBox4g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox3d
        '
        Me.TextBox3d.ReadOnly = True
        Me.TextBox3d.Location = New System.Drawing.Point(75, 76)
        Me.TextBox3d.Name = "TextBox3d"
        Me.TextBox3d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox3g
        '
        Me.TextBox3g.ReadOnly = True
        Me.TextBox3g.Location = New System.Drawing.Point(40, 76)
        Me.TextBox3g.Name = "TextBox3g"
        Me.TextBox3g.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox2d
        '
        Me.TextBox2d.ReadOnly = True
        Me.TextBox2d.Location = New System.Drawing.Point(75, 50)
        Me.TextBox2d.Name = "TextBox2d"
        Me.TextBox2d.Size = New System.Drawing.Size(30, 20)
        '
        'TextBox2g
        '
        Me.TextBox2g.ReadOnly = True
        Me.TextBox2g.Location = New System.Drawing.Point(40, 50)
        Me.TextBox2g.Name = "TextBox2g"
        Me.TextBox2g.Size = New System.Drawing.Size(30, 20)
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(580, 419)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(42, 15)
        Me.Label36.Text = "Serial"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Location = New System.Drawing.Point(1000, 218)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox1.Text = "CheckBox1"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Location = New System.Drawing.Point(830, 240)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox3.Text = "CheckBox3"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(810, 419)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(77, 15)
        Me.Label28.Text = "Description"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(830, 100)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 15)
        Me.Label27.Text = "Connector"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"12 PIN", "12 PIN K-line", "OBD"})
        Me.ComboBox2.Location = New System.Drawing.Point(900, 97)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 21)
        '
        'blinkerbox
        '
        Me.blinkerbox.BackColor = System.Drawing.Color.Gray
        Me.blinkerbox.ReadOnly = True
        Me.blinkerbox.Location = New System.Drawing.Point(780, 12)
        Me.blinkerbox.Name = "blinkerbox"
        Me.blinkerbox.Size = New System.Drawing.Size(20, 20)
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(1000, 270)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 110)
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(790, 46)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(168, 15)
        Me.Label21.Text = "Keypad: # and two digits"
        '
        'Button_G
        '
        Me.Button_G.UseVisualStyleBackColor = True
        Me.Button_G.Location = New System.Drawing.Point(730, 130)
        Me.Button_G.Name = "Button_G"
        Me.Button_G.Size = New System.Drawing.Size(45, 36)
        Me.Button_G.Text = "G"
        '
        'Button_C
        '
        Me.Button_C.UseVisualStyleBackColor = True
        Me.Button_C.Location = New System.Drawing.Point(730, 88)
        Me.Button_C.Name = "Button_C"
        Me.Button_C.Size = New System.Drawing.Size(45, 36)
        Me.Button_C.Text = "C"
        '
        'Button_V
        '
        Me.Button_V.UseVisualStyleBackColor = True
        Me.Button_V.Location = New System.Drawing.Point(730, 46)
        Me.Button_V.Name = "Button_V"
        Me.Button_V.Size = New System.Drawing.Size(45, 36)
        Me.Button_V.Text = "V"
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MaskedTextBox1.Location = New System.Drawing.Point(580, 10)
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(190, 26)
        '
        'Button_3
        '
        Me.Button_3.UseVisualStyleBackColor = True
        Me.Button_3.Location = New System.Drawing.Point(680, 130)
        Me.Button_3.Name = "Button_3"
        Me.Button_3.Size = New System.Drawing.Size(45, 36)
        Me.Button_3.Text = "3"
        '
        'Button_2
        '
        Me.Button_2.UseVisualStyleBackColor = True
        Me.Button_2.Location = New System.Drawing.Point(630, 130)
        Me.Button_2.Name = "Button_2"
        Me.Button_2.Size = New System.Drawing.Size(45, 36)
        Me.Button_2.Text = "2"
        '
        'Button_1
        '
        Me.Button_1.UseVisualStyleBackColor = True
        Me.Button_1.Location = New System.Drawing.Point(580, 130)
        Me.Button_1.Name = "Button_1"
        Me.Button_1.Size = New System.Drawing.Size(45, 36)
        Me.Button_1.Text = "1"
        '
        'Button_6
        '
        Me.Button_6.UseVisualStyleBackColor = True
        Me.Button_6.Location = New System.Drawing.Point(680, 88)
        Me.Button_6.Name = "Button_6"
        Me.Button_6.Size = New System.Drawing.Size(45, 36)
        Me.Button_6.Text = "6"
        '
        'Button_5
        '
        Me.Button_5.UseVisualStyleBackColor = True
        Me.Button_5.Location = New System.Drawing.Point(630, 88)
        Me.Button_5.Name = "Button_5"
        Me.Button_5.Size = New System.Drawing.Size(45, 36)
        Me.Button_5.Text = "5"
        '
        'Button_4
        '
        Me.Button_4.UseVisualStyleBackColor = True
        Me.Button_4.Location = New System.Drawing.Point(580, 88)
        Me.Button_4.Name = "Button_4"
        Me.Button_4.Size = New System.Drawing.Size(45, 36)
        Me.Button_4.Text = "4"
        '
        'Button_9
        '
        Me.Button_9.UseVisualStyleBackColor = True
        Me.Button_9.Location = New System.Drawing.Point(680, 46)
        Me.Button_9.Name = "Button_9"
        Me.Button_9.Size = New System.Drawing.Size(45, 36)
        Me.Button_9.Text = "9"
        '
        'Button_8
        '
        Me.Button_8.UseVisualStyleBackColor = True
        Me.Button_8.Location = New System.Drawing.Point(630, 46)
        Me.Button_8.Name = "Button_8"
        Me.Button_8.Size = New System.Drawing.Size(45, 36)
        Me.Button_8.Text = "8"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"A1", "1", "2", "3", "5", "6", "7", "8", "9", "11", "12", "13", "14", "16-1", "16-2", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27-1", "27-2", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40-1", "40-2", "41", "43", "44", "45-1", "45-2", "46-1", "46-2", "47-1", "47-2", "48", "49", "51-1", "51-2", "52", "53", "54", "55", "56", "57", "58", "59", "60-1", "60-2", "61", "62", "63-1", "63-2", "64-1", "64-2", "65-1", "65-2", "66", "67", "68", "69"})
        Me.ComboBox1.Location = New System.Drawing.Point(900, 9)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(100, 21)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(810, 447)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(49, 15)
        Me.Label35.Text = "Frame 1"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(830, 12)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(35, 15)
        Me.Label34.Text = "Sheet"
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.UseVisualStyleBackColor = True
        Me.CheckBox17.Location = New System.Drawing.Point(1000, 196)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox17.Text = "CheckBox17"
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.UseVisualStyleBackColor = True
        Me.CheckBox16.Location = New System.Drawing.Point(1000, 174)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox16.Text = "CheckBox16"
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.UseVisualStyleBackColor = True
        Me.CheckBox15.Location = New System.Drawing.Point(1000, 152)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox15.Text = "CheckBox15"
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.UseVisualStyleBackColor = True
        Me.CheckBox14.Location = New System.Drawing.Point(1000, 130)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox14.Text = "CheckBox14"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(660, 444)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(130, 20)
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(580, 447)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 15)
        Me.Label29.Text = "Sheet code"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(660, 360)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(130, 20)
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(120, 350)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(440, 300)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(810, 391)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 15)
        Me.Label33.Text = "Devices"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(580, 391)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(42, 15)
        Me.Label32.Text = "Device"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(810, 363)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(56, 15)
        Me.Label31.Text = "Received"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(580, 363)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(30, 15)
        Me.Label30.Text = "Baud"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(890, 360)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(130, 20)
        '
        'TextBox_CHASSISXR25
        '
        Me.TextBox_CHASSISXR25.Location = New System.Drawing.Point(890, 270)
        Me.TextBox_CHASSISXR25.Name = "TextBox_CHASSISXR25"
        Me.TextBox_CHASSISXR25.Size = New System.Drawing.Size(130, 20)
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(810, 273)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(49, 15)
        Me.Label39.Text = "Chassis"
        '
        'TextBox_VINXR25
        '
        Me.TextBox_VINXR25.Location = New System.Drawing.Point(660, 298)
        Me.TextBox_VINXR25.Name = "TextBox_VINXR25"
        Me.TextBox_VINXR25.Size = New System.Drawing.Size(130, 20)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(580, 273)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(30, 15)
        Me.Label37.Text = "Car"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(580, 301)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(30, 15)
        Me.Label38.Text = "VIN"
        '
        'TextBox_CARXR25
        '
        Me.TextBox_CARXR25.Location = New System.Drawing.Point(660, 270)
        Me.TextBox_CARXR25.Name = "TextBox_CARXR25"
        Me.TextBox_CARXR25.Size = New System.Drawing.Size(130, 20)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(890, 416)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(130, 20)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(660, 416)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(130, 20)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(890, 388)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(130, 20)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(660, 388)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(130, 20)
        '
        'Button_star
        '
        Me.Button_star.UseVisualStyleBackColor = True
        Me.Button_star.Location = New System.Drawing.Point(580, 172)
        Me.Button_star.Name = "Button_star"
        Me.Button_star.Size = New System.Drawing.Size(45, 36)
        Me.Button_star.Text = "*"
        '
        'Button_0
        '
        Me.Button_0.UseVisualStyleBackColor = True
        Me.Button_0.Location = New System.Drawing.Point(630, 172)
        Me.Button_0.Name = "Button_0"
        Me.Button_0.Size = New System.Drawing.Size(45, 36)
        Me.Button_0.Text = "0"
        '
        'Button_fence
        '
        Me.Button_fence.UseVisualStyleBackColor = True
        Me.Button_fence.Location = New System.Drawing.Point(680, 172)
        Me.Button_fence.Name = "Button_fence"
        Me.Button_fence.Size = New System.Drawing.Size(45, 36)
        Me.Button_fence.Text = "#"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(950, 476)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(135, 20)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(890, 444)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(130, 20)
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(810, 329)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(35, 15)
        Me.Label42.Text = "Fenix"
        '
        'TextBox_FENIXXR25
        '
        Me.TextBox_FENIXXR25.Location = New System.Drawing.Point(890, 326)
        Me.TextBox_FENIXXR25.Name = "TextBox_FENIXXR25"
        Me.TextBox_FENIXXR25.Size = New System.Drawing.Size(130, 20)
        '
        'TextBox_ENGINEXR25
        '
        Me.TextBox_ENGINEXR25.Location = New System.Drawing.Point(660, 326)
        Me.TextBox_ENGINEXR25.Name = "TextBox_ENGINEXR25"
        Me.TextBox_ENGINEXR25.Size = New System.Drawing.Size(130, 20)
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(580, 329)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(42, 15)
        Me.Label41.Text = "Engine"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(810, 301)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(30, 15)
        Me.Label40.Text = "Year"
        '
        'TextBox_YEARXR25
        '
        Me.TextBox_YEARXR25.Location = New System.Drawing.Point(890, 298)
        Me.TextBox_YEARXR25.Name = "TextBox_YEARXR25"
        Me.TextBox_YEARXR25.Size = New System.Drawing.Size(130, 20)
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(805, 476)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(135, 20)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(660, 476)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(135, 20)
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.UseVisualStyleBackColor = True
        Me.CheckBox12.Location = New System.Drawing.Point(830, 218)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox12.Text = "CheckBox12"
        '
        'Button_D
        '
        Me.Button_D.UseVisualStyleBackColor = True
        Me.Button_D.Location = New System.Drawing.Point(730, 172)
        Me.Button_D.Name = "Button_D"
        Me.Button_D.Size = New System.Drawing.Size(45, 36)
        Me.Button_D.Text = "D"
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(1000, 390)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(150, 110)
        '
        'TextBox1g
        '
        Me.TextBox1g.ReadOnly = True
        Me.TextBox1g.Location = New System.Drawing.Point(40, 24)
        Me.TextBox1g.Name = "TextBox1g"
        Me.TextBox1g.Size = New System.Drawing.Size(30, 20)
        '
        'Button_7
        '
        Me.Button_7.UseVisualStyleBackColor = True
        Me.Button_7.Location = New System.Drawing.Point(580, 46)
        Me.Button_7.Name = "Button_7"
        Me.Button_7.Size = New System.Drawing.Size(45, 36)
        Me.Button_7.Text = "7"
        '
        'TextBoxP50
        '
        Me.TextBoxP50.Location = New System.Drawing.Point(874, 530)
        Me.TextBoxP50.Name = "TextBoxP50"
        Me.TextBoxP50.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP35
        '
        Me.TextBoxP35.Location = New System.Drawing.Point(586, 530)
        Me.TextBoxP35.Name = "TextBoxP35"
        Me.TextBoxP35.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP15
        '
        Me.TextBoxP15.Location = New System.Drawing.Point(10, 362)
        Me.TextBoxP15.Name = "TextBoxP15"
        Me.TextBoxP15.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP13
        '
        Me.TextBoxP13.Location = New System.Drawing.Point(874, 194)
        Me.TextBoxP13.Name = "TextBoxP13"
        Me.TextBoxP13.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP12
        '
        Me.TextBoxP12.Location = New System.Drawing.Point(586, 194)
        Me.TextBoxP12.Name = "TextBoxP12"
        Me.TextBoxP12.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP06
        '
        Me.TextBoxP06.Location = New System.Drawing.Point(298, 194)
        Me.TextBoxP06.Name = "TextBoxP06"
        Me.TextBoxP06.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP05
        '
        Me.TextBoxP05.Location = New System.Drawing.Point(10, 194)
        Me.TextBoxP05.Name = "TextBoxP05"
        Me.TextBoxP05.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP30
        '
        Me.TextBoxP30.Location = New System.Drawing.Point(10, 530)
        Me.TextBoxP30.Name = "TextBoxP30"
        Me.TextBoxP30.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP18
        '
        Me.TextBoxP18.Location = New System.Drawing.Point(874, 362)
        Me.TextBoxP18.Name = "TextBoxP18"
        Me.TextBoxP18.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP31
        '
        Me.TextBoxP31.Location = New System.Drawing.Point(298, 530)
        Me.TextBoxP31.Name = "TextBoxP31"
        Me.TextBoxP31.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP17
        '
        Me.TextBoxP17.Location = New System.Drawing.Point(586, 362)
        Me.TextBoxP17.Name = "TextBoxP17"
        Me.TextBoxP17.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP16
        '
        Me.TextBoxP16.Location = New System.Drawing.Point(298, 362)
        Me.TextBoxP16.Name = "TextBoxP16"
        Me.TextBoxP16.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP04
        '
        Me.TextBoxP04.Location = New System.Drawing.Point(874, 26)
        Me.TextBoxP04.Name = "TextBoxP04"
        Me.TextBoxP04.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP03
        '
        Me.TextBoxP03.Location = New System.Drawing.Point(586, 26)
        Me.TextBoxP03.Name = "TextBoxP03"
        Me.TextBoxP03.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP02
        '
        Me.TextBoxP02.Location = New System.Drawing.Point(298, 26)
        Me.TextBoxP02.Name = "TextBoxP02"
        Me.TextBoxP02.Size = New System.Drawing.Size(80, 20)
        '
        'TextBoxP01
        '
        Me.TextBoxP01.Location = New System.Drawing.Point(10, 26)
        Me.TextBoxP01.Name = "TextBoxP01"
        Me.TextBoxP01.Size = New System.Drawing.Size(80, 20)
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(175, 15)
        Me.Label43.Text = "#01 Manifold air pressure"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(298, 8)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(161, 15)
        Me.Label44.Text = "#02 Coolant temperature"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(586, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(133, 15)
        Me.Label45.Text = "#03 Air temperature"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(874, 8)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(133, 15)
        Me.Label46.Text = "#04 Battery voltage"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(10, 176)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(119, 15)
        Me.Label47.Text = "#05 Oxygen sensor"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(298, 176)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(112, 15)
        Me.Label48.Text = "#06 Engine speed"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(586, 176)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(133, 15)
        Me.Label49.Text = "#12 Idle regulation"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(874, 176)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(63, 15)
        Me.Label50.Text = "#13 Knock"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(10, 344)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(175, 15)
        Me.Label51.Text = "#15 Detonation correction"
        '
        'AxMSChart51
        '
        Me.AxMSChart51.Enabled = True
        Me.AxMSChart51.Location = New System.Drawing.Point(874, 554)
        Me.AxMSChart51.Name = "AxMSChart51"
        Me.AxMSChart51.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart35
        '
        Me.AxMSChart35.Enabled = True
        Me.AxMSChart35.Location = New System.Drawing.Point(586, 554)
        Me.AxMSChart35.Name = "AxMSChart35"
        Me.AxMSChart35.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart31
        '
        Me.AxMSChart31.Enabled = True
        Me.AxMSChart31.Location = New System.Drawing.Point(298, 554)
        Me.AxMSChart31.Name = "AxMSChart31"
        Me.AxMSChart31.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart30
        '
        Me.AxMSChart30.Enabled = True
        Me.AxMSChart30.Location = New System.Drawing.Point(10, 554)
        Me.AxMSChart30.Name = "AxMSChart30"
        Me.AxMSChart30.Size = New System.Drawing.Size(275, 120)
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(298, 344)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(168, 15)
        Me.Label52.Text = "#16 Atmospheric pressure"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(586, 344)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(147, 15)
        Me.Label53.Text = "#17 Throttle position"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(874, 344)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(63, 15)
        Me.Label54.Text = "#18 Speed"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(10, 512)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(140, 15)
        Me.Label55.Text = "#30 Adaption running"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(298, 512)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(161, 15)
        Me.Label56.Text = "#31 Adaption stationary"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(586, 512)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(175, 15)
        Me.Label57.Text = "#35 Adaption air/gasoline"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(874, 512)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(154, 15)
        Me.Label58.Text = "#50 Injection duration"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(96, 29)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(30, 15)
        Me.Label59.Text = "mBar"
        '
        'AxMSChart18
        '
        Me.AxMSChart18.Enabled = True
        Me.AxMSChart18.Location = New System.Drawing.Point(874, 386)
        Me.AxMSChart18.Name = "AxMSChart18"
        Me.AxMSChart18.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart17
        '
        Me.AxMSChart17.Enabled = True
        Me.AxMSChart17.Location = New System.Drawing.Point(586, 386)
        Me.AxMSChart17.Name = "AxMSChart17"
        Me.AxMSChart17.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart16
        '
        Me.AxMSChart16.Enabled = True
        Me.AxMSChart16.Location = New System.Drawing.Point(298, 386)
        Me.AxMSChart16.Name = "AxMSChart16"
        Me.AxMSChart16.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart15
        '
        Me.AxMSChart15.Enabled = True
        Me.AxMSChart15.Location = New System.Drawing.Point(10, 386)
        Me.AxMSChart15.Name = "AxMSChart15"
        Me.AxMSChart15.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart13
        '
        Me.AxMSChart13.Enabled = True
        Me.AxMSChart13.Location = New System.Drawing.Point(874, 218)
        Me.AxMSChart13.Name = "AxMSChart13"
        Me.AxMSChart13.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart12
        '
        Me.AxMSChart12.Enabled = True
        Me.AxMSChart12.Location = New System.Drawing.Point(586, 218)
        Me.AxMSChart12.Name = "AxMSChart12"
        Me.AxMSChart12.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart6
        '
        Me.AxMSChart6.Enabled = True
        Me.AxMSChart6.Location = New System.Drawing.Point(298, 218)
        Me.AxMSChart6.Name = "AxMSChart6"
        Me.AxMSChart6.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart5
        '
        Me.AxMSChart5.Enabled = True
        Me.AxMSChart5.Location = New System.Drawing.Point(10, 218)
        Me.AxMSChart5.Name = "AxMSChart5"
        Me.AxMSChart5.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart4
        '
        Me.AxMSChart4.Enabled = True
        Me.AxMSChart4.Location = New System.Drawing.Point(874, 50)
        Me.AxMSChart4.Name = "AxMSChart4"
        Me.AxMSChart4.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart3
        '
        Me.AxMSChart3.Enabled = True
        Me.AxMSChart3.Location = New System.Drawing.Point(586, 50)
        Me.AxMSChart3.Name = "AxMSChart3"
        Me.AxMSChart3.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart2
        '
        Me.AxMSChart2.Enabled = True
        Me.AxMSChart2.Location = New System.Drawing.Point(298, 50)
        Me.AxMSChart2.Name = "AxMSChart2"
        Me.AxMSChart2.Size = New System.Drawing.Size(275, 120)
        '
        'AxMSChart1
        '
        Me.AxMSChart1.Enabled = True
        Me.AxMSChart1.Location = New System.Drawing.Point(10, 50)
        Me.AxMSChart1.Name = "AxMSChart1"
        Me.AxMSChart1.Size = New System.Drawing.Size(275, 120)
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'Timer6
        '
        Me.Timer6.Interval = 1000
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(384, 29)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(30, 15)
        Me.Label60.Text = "°C"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(672, 29)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(30, 15)
        Me.Label61.Text = "°C"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(960, 29)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(30, 15)
        Me.Label62.Text = "V"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(96, 197)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(35, 15)
        Me.Label63.Text = "mVolt"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(384, 197)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(30, 15)
        Me.Label64.Text = "RPM"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(672, 197)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 15)
        Me.Label85.Text = "value"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(960, 197)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(35, 15)
        Me.Label86.Text = "value"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(96, 365)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(30, 15)
        Me.Label87.Text = "°D"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(384, 365)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(30, 15)
        Me.Label88.Text = "mBar"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(672, 365)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(30, 15)
        Me.Label89.Text = "pos"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(960, 365)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(30, 15)
        Me.Label90.Text = "km/h"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(96, 533)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(35, 15)
        Me.Label91.Text = "value"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(10, 270)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(200, 20)
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(10, 310)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(180, 180)
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(200, 310)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(180, 180)
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(390, 310)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(180, 180)
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(580, 310)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(180, 180)
        '
        'TextBoxD02
        '
        Me.TextBoxD02.Location = New System.Drawing.Point(300, 140)
        Me.TextBoxD02.Name = "TextBoxD02"
        Me.TextBoxD02.Size = New System.Drawing.Size(120, 20)
        '
        'TextBoxD04
        '
        Me.TextBoxD04.Location = New System.Drawing.Point(60, 170)
        Me.TextBoxD04.Name = "TextBoxD04"
        Me.TextBoxD04.Size = New System.Drawing.Size(120, 20)
        '
        'TextBoxD18
        '
        Me.TextBoxD18.Location = New System.Drawing.Point(60, 230)
        Me.TextBoxD18.Name = "TextBoxD18"
        Me.TextBoxD18.Size = New System.Drawing.Size(120, 20)
        '
        'TextBoxD06
        '
        Me.TextBoxD06.Location = New System.Drawing.Point(540, 170)
        Me.TextBoxD06.Name = "TextBoxD06"
        Me.TextBoxD06.Size = New System.Drawing.Size(120, 20)
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(10, 143)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(30, 15)
        Me.Label92.Text = "#01"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(250, 143)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(30, 15)
        Me.Label93.Text = "#02"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(490, 143)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(30, 15)
        Me.Label94.Text = "#03"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(10, 173)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(30, 15)
        Me.Label95.Text = "#04"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(250, 173)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(30, 15)
        Me.Label96.Text = "#05"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(490, 173)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(30, 15)
        Me.Label97.Text = "#06"
        '
        'TextBoxD16
        '
        Me.TextBoxD16.Location = New System.Drawing.Point(300, 200)
        Me.TextBoxD16.Name = "TextBoxD16"
        Me.TextBoxD16.Size = New System.Drawing.Size(120, 20)
        '
        'TextBoxD17
        '
        Me.TextBoxD17.Location = New System.Drawing.Point(540, 200)
        Me.TextBoxD17.Name = "TextBoxD17"
        Me.TextBoxD17.Size = New System.Drawing.Size(120, 20)
        '
        'TextBoxD01
        '
        Me.TextBoxD01.Location = New System.Drawing.Point(60, 140)
        Me.TextBoxD01.Name = "TextBoxD01"
        Me.TextBoxD01.Size = New System.Drawing.Size(120, 20)
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(10, 203)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(30, 15)
        Me.Label98.Text = "#12"
        '
        'TextBoxD03
        '
        Me.TextBoxD03.Location = New System.Drawing.Point(540, 140)
        Me.TextBoxD03.Name = "TextBoxD03"
        Me.TextBoxD03.Size = New System.Drawing.Size(120, 20)
        '
        'TextBoxD26
        '
        Me.TextBoxD26.Location = New System.Drawing.Point(300, 230)
        Me.TextBoxD26.Name = "TextBoxD26"
        Me.TextBoxD26.Size = New System.Drawing.Size(120, 20)
        '
        'TextBoxD50
        '
        Me.TextBoxD50.Location = New System.Drawing.Point(540, 230)
        Me.TextBoxD50.Name = "TextBoxD50"
        Me.TextBoxD50.Size = New System.Drawing.Size(120, 20)
        '
        'TextBoxD05
        '
        Me.TextBoxD05.Location = New System.Drawing.Point(300, 170)
        Me.TextBoxD05.Name = "TextBoxD05"
        Me.TextBoxD05.Size = New System.Drawing.Size(120, 20)
        '
        'TextBoxD12
        '
        Me.TextBoxD12.Location = New System.Drawing.Point(60, 200)
        Me.TextBoxD12.Name = "TextBoxD12"
        Me.TextBoxD12.Size = New System.Drawing.Size(120, 20)
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(250, 203)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(30, 15)
        Me.Label99.Text = "#16"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(490, 203)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(30, 15)
        Me.Label100.Text = "#17"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(10, 233)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(30, 15)
        Me.Label101.Text = "#18"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(250, 233)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(30, 15)
        Me.Label102.Text = "#26"
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(490, 233)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(30, 15)
        Me.Label103.Text = "#50"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(26, 104)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(30, 15)
        Me.Label104.Text = "L1"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(76, 104)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(30, 15)
        Me.Label105.Text = "L2"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(126, 104)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(30, 15)
        Me.Label106.Text = "L3"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(176, 104)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(30, 15)
        Me.Label107.Text = "L4"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(226, 104)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(30, 15)
        Me.Label108.Text = "L5"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(276, 104)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(30, 15)
        Me.Label109.Text = "L6"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(326, 104)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(30, 15)
        Me.Label110.Text = "L7"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(376, 104)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(30, 15)
        Me.Label111.Text = "L8"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(426, 104)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(30, 15)
        Me.Label112.Text = "L9"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(476, 104)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(30, 15)
        Me.Label113.Text = "L10"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(526, 104)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(30, 15)
        Me.Label114.Text = "L11"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(576, 104)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(30, 15)
        Me.Label115.Text = "L12"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(626, 104)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(30, 15)
        Me.Label116.Text = "L13"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Shapes.AddRange(New System.Windows.Forms.Control() {Me.OvalShape6, Me.LineShape1, Me.OvalShape13, Me.OvalShape5, Me.OvalShape7, Me.OvalShape8, Me.LineShape11, Me.LineShape12, Me.OvalShape2, Me.LineShape2, Me.LineShape3, Me.LineShape4, Me.LineShape5, Me.LineShape6, Me.LineShape7, Me.LineShape8, Me.LineShape9, Me.LineShape10, Me.LineShape13, Me.LineShape14, Me.OvalShape9, Me.LineShape16, Me.LineShape17, Me.OvalShape10, Me.LineShape18, Me.LineShape19, Me.LineShape20, Me.LineShape21, Me.LineShape15, Me.LineShape22, Me.LineShape23, Me.LineShape24, Me.LineShape26, Me.LineShape27, Me.LineShape28, Me.LineShape29, Me.OvalShape4, Me.OvalShape1, Me.OvalShape11, Me.OvalShape3, Me.LineShape33, Me.OvalShape14, Me.LineShape34, Me.LineShape35, Me.LineShape36, Me.LineShape37, Me.LineShape38, Me.LineShape39, Me.LineShape40, Me.LineShape41, Me.LineShape43, Me.LineShape44, Me.LineShape45, Me.LineShape46, Me.LineShape47, Me.LineShape48, Me.LineShape49, Me.OvalShape12, Me.LineShape50, Me.LineShape42, Me.LineShape25})
        Me.ShapeContainer1.BackColor = System.Drawing.Color.White
        Me.ShapeContainer1.Location = New System.Drawing.Point(10, 10)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(720, 90)
        '
        'OvalShape6
        '
        Me.OvalShape6.BorderColor = System.Drawing.Color.Black
        Me.OvalShape6.FillColor = System.Drawing.Color.Gray
        Me.OvalShape6.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape6.Location = New System.Drawing.Point(260, 8)
        Me.OvalShape6.Name = "OvalShape6"
        Me.OvalShape6.Size = New System.Drawing.Size(34, 34)
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(676, 104)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(30, 15)
        Me.Label117.Text = "L14"
        '
        'LineShape1
        '
        Me.LineShape1.X1 = 10
        Me.LineShape1.X2 = 10
        Me.LineShape1.Y1 = 60
        Me.LineShape1.Y2 = 80
        Me.LineShape1.Name = "LineShape1"
        '
        'OvalShape13
        '
        Me.OvalShape13.BorderColor = System.Drawing.Color.Black
        Me.OvalShape13.FillColor = System.Drawing.Color.Gray
        Me.OvalShape13.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape13.Location = New System.Drawing.Point(610, 8)
        Me.OvalShape13.Name = "OvalShape13"
        Me.OvalShape13.Size = New System.Drawing.Size(34, 34)
        '
        'OvalShape5
        '
        Me.OvalShape5.BorderColor = System.Drawing.Color.Black
        Me.OvalShape5.FillColor = System.Drawing.Color.Gray
        Me.OvalShape5.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape5.Location = New System.Drawing.Point(210, 8)
        Me.OvalShape5.Name = "OvalShape5"
        Me.OvalShape5.Size = New System.Drawing.Size(34, 34)
        '
        'OvalShape7
        '
        Me.OvalShape7.BorderColor = System.Drawing.Color.Black
        Me.OvalShape7.FillColor = System.Drawing.Color.Gray
        Me.OvalShape7.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape7.Location = New System.Drawing.Point(310, 8)
        Me.OvalShape7.Name = "OvalShape7"
        Me.OvalShape7.Size = New System.Drawing.Size(34, 34)
        '
        'OvalShape8
        '
        Me.OvalShape8.BorderColor = System.Drawing.Color.Black
        Me.OvalShape8.FillColor = System.Drawing.Color.Gray
        Me.OvalShape8.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape8.Location = New System.Drawing.Point(360, 8)
        Me.OvalShape8.Name = "OvalShape8"
        Me.OvalShape8.Size = New System.Drawing.Size(34, 34)
        '
        'LineShape11
        '
        Me.LineShape11.X1 = 160
        Me.LineShape11.X2 = 160
        Me.LineShape11.Y1 = 60
        Me.LineShape11.Y2 = 80
        Me.LineShape11.Name = "LineShape11"
        '
        'LineShape12
        '
        Me.LineShape12.X1 = 175
        Me.LineShape12.X2 = 175
        Me.LineShape12.Y1 = 60
        Me.LineShape12.Y2 = 70
        Me.LineShape12.Name = "LineShape12"
        '
        'OvalShape2
        '
        Me.OvalShape2.BorderColor = System.Drawing.Color.Black
        Me.OvalShape2.FillColor = System.Drawing.Color.Gray
        Me.OvalShape2.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape2.Location = New System.Drawing.Point(60, 8)
        Me.OvalShape2.Name = "OvalShape2"
        Me.OvalShape2.Size = New System.Drawing.Size(34, 34)
        '
        'LineShape2
        '
        Me.LineShape2.X1 = 25
        Me.LineShape2.X2 = 25
        Me.LineShape2.Y1 = 60
        Me.LineShape2.Y2 = 70
        Me.LineShape2.Name = "LineShape2"
        '
        'LineShape3
        '
        Me.LineShape3.X1 = 40
        Me.LineShape3.X2 = 40
        Me.LineShape3.Y1 = 60
        Me.LineShape3.Y2 = 70
        Me.LineShape3.Name = "LineShape3"
        '
        'LineShape4
        '
        Me.LineShape4.X1 = 55
        Me.LineShape4.X2 = 55
        Me.LineShape4.Y1 = 60
        Me.LineShape4.Y2 = 70
        Me.LineShape4.Name = "LineShape4"
        '
        'LineShape5
        '
        Me.LineShape5.X1 = 70
        Me.LineShape5.X2 = 70
        Me.LineShape5.Y1 = 60
        Me.LineShape5.Y2 = 70
        Me.LineShape5.Name = "LineShape5"
        '
        'LineShape6
        '
        Me.LineShape6.X1 = 85
        Me.LineShape6.X2 = 85
        Me.LineShape6.Y1 = 60
        Me.LineShape6.Y2 = 80
        Me.LineShape6.Name = "LineShape6"
        '
        'LineShape7
        '
        Me.LineShape7.X1 = 100
        Me.LineShape7.X2 = 100
        Me.LineShape7.Y1 = 60
        Me.LineShape7.Y2 = 70
        Me.LineShape7.Name = "LineShape7"
        '
        'LineShape8
        '
        Me.LineShape8.X1 = 115
        Me.LineShape8.X2 = 115
        Me.LineShape8.Y1 = 60
        Me.LineShape8.Y2 = 70
        Me.LineShape8.Name = "LineShape8"
        '
        'LineShape9
        '
        Me.LineShape9.X1 = 130
        Me.LineShape9.X2 = 130
        Me.LineShape9.Y1 = 60
        Me.LineShape9.Y2 = 70
        Me.LineShape9.Name = "LineShape9"
        '
        'LineShape10
        '
        Me.LineShape10.X1 = 145
        Me.LineShape10.X2 = 145
        Me.LineShape10.Y1 = 60
        Me.LineShape10.Y2 = 70
        Me.LineShape10.Name = "LineShape10"
        '
        'LineShape13
        '
        Me.LineShape13.X1 = 190
        Me.LineShape13.X2 = 190
        Me.LineShape13.Y1 = 60
        Me.LineShape13.Y2 = 70
        Me.LineShape13.Name = "LineShape13"
        '
        'LineShape14
        '
        Me.LineShape14.X1 = 205
        Me.LineShape14.X2 = 205
        Me.LineShape14.Y1 = 60
        Me.LineShape14.Y2 = 70
        Me.LineShape14.Name = "LineShape14"
        '
        'OvalShape9
        '
        Me.OvalShape9.BorderColor = System.Drawing.Color.Black
        Me.OvalShape9.FillColor = System.Drawing.Color.Gray
        Me.OvalShape9.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape9.Location = New System.Drawing.Point(410, 8)
        Me.OvalShape9.Name = "OvalShape9"
        Me.OvalShape9.Size = New System.Drawing.Size(34, 34)
        '
        'LineShape16
        '
        Me.LineShape16.X1 = 235
        Me.LineShape16.X2 = 235
        Me.LineShape16.Y1 = 60
        Me.LineShape16.Y2 = 80
        Me.LineShape16.Name = "LineShape16"
        '
        'LineShape17
        '
        Me.LineShape17.X1 = 250
        Me.LineShape17.X2 = 250
        Me.LineShape17.Y1 = 60
        Me.LineShape17.Y2 = 70
        Me.LineShape17.Name = "LineShape17"
        '
        'OvalShape10
        '
        Me.OvalShape10.BorderColor = System.Drawing.Color.Black
        Me.OvalShape10.FillColor = System.Drawing.Color.Gray
        Me.OvalShape10.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape10.Location = New System.Drawing.Point(460, 8)
        Me.OvalShape10.Name = "OvalShape10"
        Me.OvalShape10.Size = New System.Drawing.Size(34, 34)
        '
        'LineShape18
        '
        Me.LineShape18.X1 = 265
        Me.LineShape18.X2 = 265
        Me.LineShape18.Y1 = 60
        Me.LineShape18.Y2 = 70
        Me.LineShape18.Name = "LineShape18"
        '
        'LineShape19
        '
        Me.LineShape19.X1 = 280
        Me.LineShape19.X2 = 280
        Me.LineShape19.Y1 = 60
        Me.LineShape19.Y2 = 70
        Me.LineShape19.Name = "LineShape19"
        '
        'LineShape20
        '
        Me.LineShape20.X1 = 295
        Me.LineShape20.X2 = 295
        Me.LineShape20.Y1 = 60
        Me.LineShape20.Y2 = 70
        Me.LineShape20.Name = "LineShape20"
        '
        'LineShape21
        '
        Me.LineShape21.X1 = 310
        Me.LineShape21.X2 = 310
        Me.LineShape21.Y1 = 60
        Me.LineShape21.Y2 = 80
        Me.LineShape21.Name = "LineShape21"
        '
        'LineShape15
        '
        Me.LineShape15.X1 = 220
        Me.LineShape15.X2 = 220
        Me.LineShape15.Y1 = 60
        Me.LineShape15.Y2 = 70
        Me.LineShape15.Name = "LineShape15"
        '
        'LineShape22
        '
        Me.LineShape22.X1 = 325
        Me.LineShape22.X2 = 325
        Me.LineShape22.Y1 = 60
        Me.LineShape22.Y2 = 70
        Me.LineShape22.Name = "LineShape22"
        '
        'LineShape23
        '
        Me.LineShape23.X1 = 340
        Me.LineShape23.X2 = 340
        Me.LineShape23.Y1 = 60
        Me.LineShape23.Y2 = 70
        Me.LineShape23.Name = "LineShape23"
        '
        'LineShape24
        '
        Me.LineShape24.X1 = 355
        Me.LineShape24.X2 = 355
        Me.LineShape24.Y1 = 60
        Me.LineShape24.Y2 = 70
        Me.LineShape24.Name = "LineShape24"
        '
        'LineShape26
        '
        Me.LineShape26.X1 = 385
        Me.LineShape26.X2 = 385
        Me.LineShape26.Y1 = 60
        Me.LineShape26.Y2 = 80
        Me.LineShape26.Name = "LineShape26"
        '
        'LineShape27
        '
        Me.LineShape27.X1 = 400
        Me.LineShape27.X2 = 400
        Me.LineShape27.Y1 = 60
        Me.LineShape27.Y2 = 70
        Me.LineShape27.Name = "LineShape27"
        '
        'LineShape28
        '
        Me.LineShape28.X1 = 415
        Me.LineShape28.X2 = 415
        Me.LineShape28.Y1 = 60
        Me.LineShape28.Y2 = 70
        Me.LineShape28.Name = "LineShape28"
        '
        'LineShape29
        '
        Me.LineShape29.X1 = 430
        Me.LineShape29.X2 = 430
        Me.LineShape29.Y1 = 60
        Me.LineShape29.Y2 = 70
        Me.LineShape29.Name = "LineShape29"
        '
        'OvalShape4
        '
        Me.OvalShape4.BorderColor = System.Drawing.Color.Black
        Me.OvalShape4.FillColor = System.Drawing.Color.Gray
        Me.OvalShape4.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape4.Location = New System.Drawing.Point(160, 8)
        Me.OvalShape4.Name = "OvalShape4"
        Me.OvalShape4.Size = New System.Drawing.Size(34, 34)
        '
        'OvalShape1
        '
        Me.OvalShape1.BorderColor = System.Drawing.Color.Black
        Me.OvalShape1.FillColor = System.Drawing.Color.Gray
        Me.OvalShape1.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape1.Location = New System.Drawing.Point(10, 8)
        Me.OvalShape1.Name = "OvalShape1"
        Me.OvalShape1.Size = New System.Drawing.Size(34, 34)
        '
        'OvalShape11
        '
        Me.OvalShape11.BorderColor = System.Drawing.Color.Black
        Me.OvalShape11.FillColor = System.Drawing.Color.Gray
        Me.OvalShape11.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape11.Location = New System.Drawing.Point(510, 8)
        Me.OvalShape11.Name = "OvalShape11"
        Me.OvalShape11.Size = New System.Drawing.Size(34, 34)
        '
        'OvalShape3
        '
        Me.OvalShape3.BorderColor = System.Drawing.Color.Black
        Me.OvalShape3.FillColor = System.Drawing.Color.Gray
        Me.OvalShape3.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape3.Location = New System.Drawing.Point(110, 8)
        Me.OvalShape3.Name = "OvalShape3"
        Me.OvalShape3.Size = New System.Drawing.Size(34, 34)
        '
        'LineShape33
        '
        Me.LineShape33.X1 = 445
        Me.LineShape33.X2 = 445
        Me.LineShape33.Y1 = 60
        Me.LineShape33.Y2 = 70
        Me.LineShape33.Name = "LineShape33"
        '
        'OvalShape14
        '
        Me.OvalShape14.BorderColor = System.Drawing.Color.Black
        Me.OvalShape14.FillColor = System.Drawing.Color.Gray
        Me.OvalShape14.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape14.Location = New System.Drawing.Point(660, 8)
        Me.OvalShape14.Name = "OvalShape14"
        Me.OvalShape14.Size = New System.Drawing.Size(34, 34)
        '
        'LineShape34
        '
        Me.LineShape34.X1 = 460
        Me.LineShape34.X2 = 460
        Me.LineShape34.Y1 = 60
        Me.LineShape34.Y2 = 80
        Me.LineShape34.Name = "LineShape34"
        '
        'LineShape35
        '
        Me.LineShape35.X1 = 475
        Me.LineShape35.X2 = 475
        Me.LineShape35.Y1 = 60
        Me.LineShape35.Y2 = 70
        Me.LineShape35.Name = "LineShape35"
        '
        'LineShape36
        '
        Me.LineShape36.X1 = 490
        Me.LineShape36.X2 = 490
        Me.LineShape36.Y1 = 60
        Me.LineShape36.Y2 = 70
        Me.LineShape36.Name = "LineShape36"
        '
        'LineShape37
        '
        Me.LineShape37.X1 = 505
        Me.LineShape37.X2 = 505
        Me.LineShape37.Y1 = 60
        Me.LineShape37.Y2 = 70
        Me.LineShape37.Name = "LineShape37"
        '
        'LineShape38
        '
        Me.LineShape38.X1 = 520
        Me.LineShape38.X2 = 520
        Me.LineShape38.Y1 = 60
        Me.LineShape38.Y2 = 70
        Me.LineShape38.Name = "LineShape38"
        '
        'LineShape39
        '
        Me.LineShape39.X1 = 535
        Me.LineShape39.X2 = 535
        Me.LineShape39.Y1 = 60
        Me.LineShape39.Y2 = 80
        Me.LineShape39.Name = "LineShape39"
        '
        'LineShape40
        '
        Me.LineShape40.X1 = 550
        Me.LineShape40.X2 = 550
        Me.LineShape40.Y1 = 60
        Me.LineShape40.Y2 = 70
        Me.LineShape40.Name = "LineShape40"
        '
        'LineShape41
        '
        Me.LineShape41.X1 = 565
        Me.LineShape41.X2 = 565
        Me.LineShape41.Y1 = 60
        Me.LineShape41.Y2 = 70
        Me.LineShape41.Name = "LineShape41"
        '
        'LineShape43
        '
        Me.LineShape43.X1 = 595
        Me.LineShape43.X2 = 595
        Me.LineShape43.Y1 = 60
        Me.LineShape43.Y2 = 70
        Me.LineShape43.Name = "LineShape43"
        '
        'LineShape44
        '
        Me.LineShape44.X1 = 610
        Me.LineShape44.X2 = 610
        Me.LineShape44.Y1 = 60
        Me.LineShape44.Y2 = 80
        Me.LineShape44.Name = "LineShape44"
        '
        'LineShape45
        '
        Me.LineShape45.X1 = 625
        Me.LineShape45.X2 = 625
        Me.LineShape45.Y1 = 60
        Me.LineShape45.Y2 = 70
        Me.LineShape45.Name = "LineShape45"
        '
        'LineShape46
        '
        Me.LineShape46.X1 = 640
        Me.LineShape46.X2 = 640
        Me.LineShape46.Y1 = 60
        Me.LineShape46.Y2 = 70
        Me.LineShape46.Name = "LineShape46"
        '
        'LineShape47
        '
        Me.LineShape47.X1 = 655
        Me.LineShape47.X2 = 655
        Me.LineShape47.Y1 = 60
        Me.LineShape47.Y2 = 70
        Me.LineShape47.Name = "LineShape47"
        '
        'LineShape48
        '
        Me.LineShape48.X1 = 670
        Me.LineShape48.X2 = 670
        Me.LineShape48.Y1 = 60
        Me.LineShape48.Y2 = 70
        Me.LineShape48.Name = "LineShape48"
        '
        'LineShape49
        '
        Me.LineShape49.X1 = 685
        Me.LineShape49.X2 = 685
        Me.LineShape49.Y1 = 60
        Me.LineShape49.Y2 = 80
        Me.LineShape49.Name = "LineShape49"
        '
        'OvalShape12
        '
        Me.OvalShape12.BorderColor = System.Drawing.Color.Black
        Me.OvalShape12.FillColor = System.Drawing.Color.Gray
        Me.OvalShape12.FillStyle = Microsoft.VisualBasic.PowerPacks.FillStyle.Solid
        Me.OvalShape12.Location = New System.Drawing.Point(560, 8)
        Me.OvalShape12.Name = "OvalShape12"
        Me.OvalShape12.Size = New System.Drawing.Size(34, 34)
        '
        'LineShape50
        '
        Me.LineShape50.X1 = 700
        Me.LineShape50.X2 = 700
        Me.LineShape50.Y1 = 60
        Me.LineShape50.Y2 = 70
        Me.LineShape50.Name = "LineShape50"
        '
        'LineShape42
        '
        Me.LineShape42.X1 = 580
        Me.LineShape42.X2 = 580
        Me.LineShape42.Y1 = 60
        Me.LineShape42.Y2 = 70
        Me.LineShape42.Name = "LineShape42"
        '
        'LineShape25
        '
        Me.LineShape25.X1 = 370
        Me.LineShape25.X2 = 370
        Me.LineShape25.Y1 = 60
        Me.LineShape25.Y2 = 70
        Me.LineShape25.Name = "LineShape25"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(10, 13)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(30, 15)
        Me.Label118.Text = "Log"
        '
        'ComboBoxLOG
        '
        Me.ComboBoxLOG.FormattingEnabled = True
        Me.ComboBoxLOG.Items.AddRange(New Object() {"Parameters", "States", "Faults"})
        Me.ComboBoxLOG.Location = New System.Drawing.Point(60, 10)
        Me.ComboBoxLOG.Name = "ComboBoxLOG"
        Me.ComboBoxLOG.Size = New System.Drawing.Size(150, 21)
        '
        'Button4
        '
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Location = New System.Drawing.Point(380, 9)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.Text = "Save"
        '
        'Button3
        '
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Location = New System.Drawing.Point(300, 9)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.Text = "Stop"
        '
        'Button2
        '
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Location = New System.Drawing.Point(220, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.Text = "Start"
        '
        'Button5
        '
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Location = New System.Drawing.Point(460, 9)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.Text = "Clear"
        '
        'TextBoxLOG
        '
        Me.TextBoxLOG.Multiline = True
        Me.TextBoxLOG.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxLOG.Location = New System.Drawing.Point(10, 40)
        Me.TextBoxLOG.Name = "TextBoxLOG"
        Me.TextBoxLOG.Size = New System.Drawing.Size(1150, 640)
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'TimerLOG
        '
        Me.TimerLOG.Interval = 1000
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(10, 11)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(56, 15)
        Me.Label124.Text = "Keywords"
        '
        'TextBox_Kw
        '
        Me.TextBox_Kw.Location = New System.Drawing.Point(75, 8)
        Me.TextBox_Kw.Name = "TextBox_Kw"
        Me.TextBox_Kw.Size = New System.Drawing.Size(120, 20)
        '
        'TextBox_Ad
        '
        Me.TextBox_Ad.Location = New System.Drawing.Point(275, 8)
        Me.TextBox_Ad.Name = "TextBox_Ad"
        Me.TextBox_Ad.Size = New System.Drawing.Size(120, 20)
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(210, 11)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(49, 15)
        Me.Label125.Text = "Address"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(610, 11)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(56, 15)
        Me.Label126.Text = "Software"
        '
        'ComboBox_Soft
        '
        Me.ComboBox_Soft.FormattingEnabled = True
        Me.ComboBox_Soft.Location = New System.Drawing.Point(675, 8)
        Me.ComboBox_Soft.Name = "ComboBox_Soft"
        Me.ComboBox_Soft.Size = New System.Drawing.Size(120, 20)
        '
        'TextBox_Dialog
        '
        Me.TextBox_Dialog.Multiline = True
        Me.TextBox_Dialog.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Dialog.Location = New System.Drawing.Point(812, 64)
        Me.TextBox_Dialog.Name = "TextBox_Dialog"
        Me.TextBox_Dialog.Size = New System.Drawing.Size(350, 616)
        '
        'TextBox_Obd_Blink
        '
        Me.TextBox_Obd_Blink.BackColor = System.Drawing.Color.Gray
        Me.TextBox_Obd_Blink.ReadOnly = True
        Me.TextBox_Obd_Blink.Location = New System.Drawing.Point(810, 8)
        Me.TextBox_Obd_Blink.Name = "TextBox_Obd_Blink"
        Me.TextBox_Obd_Blink.Size = New System.Drawing.Size(20, 20)
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(410, 11)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(30, 15)
        Me.Label127.Text = "Baud"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(10, 39)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(63, 15)
        Me.Label128.Text = "Interface"
        '
        'TextBox_Bd
        '
        Me.TextBox_Bd.Location = New System.Drawing.Point(475, 8)
        Me.TextBox_Bd.Name = "TextBox_Bd"
        Me.TextBox_Bd.Size = New System.Drawing.Size(120, 20)
        '
        'TextBox_Description
        '
        Me.TextBox_Description.Location = New System.Drawing.Point(75, 36)
        Me.TextBox_Description.Name = "TextBox_Description"
        Me.TextBox_Description.Size = New System.Drawing.Size(220, 20)
        '
        'TextBox_Serial
        '
        Me.TextBox_Serial.Location = New System.Drawing.Point(300, 36)
        Me.TextBox_Serial.Name = "TextBox_Serial"
        Me.TextBox_Serial.Size = New System.Drawing.Size(120, 20)
        '
        'TextBox_Count
        '
        Me.TextBox_Count.Location = New System.Drawing.Point(425, 36)
        Me.TextBox_Count.Name = "TextBox_Count"
        Me.TextBox_Count.Size = New System.Drawing.Size(40, 20)
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Controls.Add(Me.TabPage13)
        Me.TabControl2.Controls.Add(Me.TabPage14)
        Me.TabControl2.Controls.Add(Me.TabPage15)
        Me.TabControl2.Controls.Add(Me.TabPage16)
        Me.TabControl2.Controls.Add(Me.TabPage17)
        Me.TabControl2.Controls.Add(Me.TabPage18)
        Me.TabControl2.Controls.Add(Me.TabPage19)
        Me.TabControl2.Controls.Add(Me.TabPage20)
        Me.TabControl2.Location = New System.Drawing.Point(6, 64)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New System.Drawing.Size(800, 616)
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.TREE_OBD)
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.UseVisualStyleBackColor = True
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(792, 590)
        Me.TabPage12.Text = "Tree"
        '
        'TREE_OBD
        '
        Me.TREE_OBD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TREE_OBD.Location = New System.Drawing.Point(3, 3)
        Me.TREE_OBD.Name = "TREE_OBD"
        Me.TREE_OBD.Size = New System.Drawing.Size(200, 200)
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.TextBox_Frame)
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.UseVisualStyleBackColor = True
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(792, 590)
        Me.TabPage13.Text = "Frames"
        '
        'TextBox_Frame
        '
        Me.TextBox_Frame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox_Frame.Multiline = True
        Me.TextBox_Frame.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Frame.Location = New System.Drawing.Point(3, 3)
        Me.TextBox_Frame.Name = "TextBox_Frame"
        Me.TextBox_Frame.Size = New System.Drawing.Size(200, 200)
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.Grid_OBD_ID)
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.UseVisualStyleBackColor = True
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(792, 590)
        Me.TabPage14.Text = "Identification"
        '
        'Grid_OBD_ID
        '
        Me.Grid_OBD_ID.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_OBD_ID.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_OBD_ID.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.Grid_OBD_ID.Location = New System.Drawing.Point(3, 3)
        Me.Grid_OBD_ID.Name = "Grid_OBD_ID"
        Me.Grid_OBD_ID.Size = New System.Drawing.Size(200, 200)
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Grid_OBD_PL)
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.UseVisualStyleBackColor = True
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(792, 590)
        Me.TabPage15.Text = "Parameters"
        '
        'Grid_OBD_PL
        '
        Me.Grid_OBD_PL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_OBD_PL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_OBD_PL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8})
        Me.Grid_OBD_PL.Location = New System.Drawing.Point(3, 3)
        Me.Grid_OBD_PL.Name = "Grid_OBD_PL"
        Me.Grid_OBD_PL.Size = New System.Drawing.Size(200, 200)
        '
        'TabPage16
        '
        Me.TabPage16.Controls.Add(Me.Grid_OBD_FP)
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.UseVisualStyleBackColor = True
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(792, 590)
        Me.TabPage16.Text = "Faults"
        '
        'Grid_OBD_FP
        '
        Me.Grid_OBD_FP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_OBD_FP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_OBD_FP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.Grid_OBD_FP.Location = New System.Drawing.Point(3, 3)
        Me.Grid_OBD_FP.Name = "Grid_OBD_FP"
        Me.Grid_OBD_FP.Size = New System.Drawing.Size(200, 200)
        '
        'TabPage17
        '
        Me.TabPage17.Controls.Add(Me.Grid_OBD_ET)
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.UseVisualStyleBackColor = True
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(792, 590)
        Me.TabPage17.Text = "States"
        '
        'Grid_OBD_ET
        '
        Me.Grid_OBD_ET.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_OBD_ET.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_OBD_ET.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column1, Me.Column7, Me.Column2})
        Me.Grid_OBD_ET.Location = New System.Drawing.Point(3, 3)
        Me.Grid_OBD_ET.Name = "Grid_OBD_ET"
        Me.Grid_OBD_ET.Size = New System.Drawing.Size(200, 200)
        '
        'TabPage18
        '
        Me.TabPage18.Controls.Add(Me.TextBox_OP)
        Me.TabPage18.Controls.Add(Me.Button7)
        Me.TabPage18.Controls.Add(Me.Grid_OBD_Op)
        Me.TabPage18.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage18.UseVisualStyleBackColor = True
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(792, 590)
        Me.TabPage18.Text = "Commands"
        '
        'TextBox_OP
        '
        Me.TextBox_OP.Location = New System.Drawing.Point(6, 6)
        Me.TextBox_OP.Name = "TextBox_OP"
        Me.TextBox_OP.Size = New System.Drawing.Size(600, 20)
        '
        'Button7
        '
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Location = New System.Drawing.Point(612, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.Text = "Button7"
        '
        'Grid_OBD_Op
        '
        Me.Grid_OBD_Op.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_OBD_Op.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.Output})
        Me.Grid_OBD_Op.Location = New System.Drawing.Point(6, 32)
        Me.Grid_OBD_Op.Name = "Grid_OBD_Op"
        Me.Grid_OBD_Op.Size = New System.Drawing.Size(780, 552)
        '
        'TabPage19
        '
        Me.TabPage19.Controls.Add(Me.TextBox_ECU)
        Me.TabPage19.Controls.Add(Me.DataGridView_ECU)
        Me.TabPage19.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage19.UseVisualStyleBackColor = True
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(792, 590)
        Me.TabPage19.Text = "ECU scan"
        '
        'TextBox_ECU
        '
        Me.TextBox_ECU.Multiline = True
        Me.TextBox_ECU.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_ECU.Location = New System.Drawing.Point(6, 6)
        Me.TextBox_ECU.Name = "TextBox_ECU"
        Me.TextBox_ECU.Size = New System.Drawing.Size(780, 120)
        '
        'DataGridView_ECU
        '
        Me.DataGridView_ECU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_ECU.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28})
        Me.DataGridView_ECU.Location = New System.Drawing.Point(6, 132)
        Me.DataGridView_ECU.Name = "DataGridView_ECU"
        Me.DataGridView_ECU.Size = New System.Drawing.Size(780, 452)
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "Nr"
        Me.DataGridViewTextBoxColumn21.Width = 100
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn22.Width = 100
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "Address"
        Me.DataGridViewTextBoxColumn23.Width = 100
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = "Baud rate"
        Me.DataGridViewTextBoxColumn24.Width = 100
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Sync"
        Me.DataGridViewTextBoxColumn25.Width = 100
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.HeaderText = "Key word 1"
        Me.DataGridViewTextBoxColumn26.Width = 100
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Key word 2"
        Me.DataGridViewTextBoxColumn27.Width = 100
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Answer"
        Me.DataGridViewTextBoxColumn28.Width = 100
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        '
        'TabPage20
        '
        Me.TabPage20.Controls.Add(Me.Button_ECUDetect)
        Me.TabPage20.Controls.Add(Me.CheckBox_detectall)
        Me.TabPage20.Controls.Add(Me.CheckBox_Engine)
        Me.TabPage20.Controls.Add(Me.CheckBox_Heater)
        Me.TabPage20.Controls.Add(Me.CheckBox_Sonar)
        Me.TabPage20.Controls.Add(Me.CheckBox_PARK)
        Me.TabPage20.Controls.Add(Me.CheckBox_Audio)
        Me.TabPage20.Controls.Add(Me.CheckBox_Alarm)
        Me.TabPage20.Controls.Add(Me.CheckBox_GPL)
        Me.TabPage20.Controls.Add(Me.CheckBox_SUS)
        Me.TabPage20.Controls.Add(Me.CheckBox_VIT)
        Me.TabPage20.Controls.Add(Me.CheckBox_Voice)
        Me.TabPage20.Controls.Add(Me.CheckBox_Panel)
        Me.TabPage20.Controls.Add(Me.CheckBox_Charger)
        Me.TabPage20.Controls.Add(Me.CheckBox_EVE)
        Me.TabPage20.Controls.Add(Me.CheckBox_DAV)
        Me.TabPage20.Controls.Add(Me.CheckBox_BVA)
        Me.TabPage20.Controls.Add(Me.CheckBox_Clutch)
        Me.TabPage20.Controls.Add(Me.CheckBox_Light)
        Me.TabPage20.Controls.Add(Me.CheckBox_Airbag)
        Me.TabPage20.Controls.Add(Me.CheckBox_Seats)
        Me.TabPage20.Controls.Add(Me.CheckBox_UCH)
        Me.TabPage20.Controls.Add(Me.CheckBox64)
        Me.TabPage20.Controls.Add(Me.CheckBox_IR)
        Me.TabPage20.Controls.Add(Me.CheckBox_Aircon)
        Me.TabPage20.Controls.Add(Me.CheckBox_ABS)
        Me.TabPage20.Controls.Add(Me.TextBox36)
        Me.TabPage20.Controls.Add(Me.Label129)
        Me.TabPage20.Controls.Add(Me.TextBox_List_ENGINE)
        Me.TabPage20.Controls.Add(Me.Label130)
        Me.TabPage20.Controls.Add(Me.Label131)
        Me.TabPage20.Controls.Add(Me.TextBox_List_CHASSIS)
        Me.TabPage20.Controls.Add(Me.TextBox_List_CAR)
        Me.TabPage20.Controls.Add(Me.Label133)
        Me.TabPage20.Controls.Add(Me.TextBox_List_VIN)
        Me.TabPage20.Controls.Add(Me.TreeView_ECU_List)
        Me.TabPage20.Controls.Add(Me.Label132)
        Me.TabPage20.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage20.UseVisualStyleBackColor = True
        Me.TabPage20.Location = New System.Drawing.Point(4, 22)
        Me.TabPage20.Name = "TabPage20"
        Me.TabPage20.Size = New System.Drawing.Size(792, 590)
        Me.TabPage20.Text = "ECU list"
        '
        'Button_ECUDetect
        '
        Me.Button_ECUDetect.UseVisualStyleBackColor = True
        Me.Button_ECUDetect.Location = New System.Drawing.Point(6, 6)
        Me.Button_ECUDetect.Name = "Button_ECUDetect"
        Me.Button_ECUDetect.Size = New System.Drawing.Size(100, 23)
        Me.Button_ECUDetect.Text = "ECU detect"
        '
        'CheckBox_detectall
        '
        Me.CheckBox_detectall.AutoSize = True
        Me.CheckBox_detectall.UseVisualStyleBackColor = True
        Me.CheckBox_detectall.Location = New System.Drawing.Point(120, 9)
        Me.CheckBox_detectall.Name = "CheckBox_detectall"
        Me.CheckBox_detectall.Size = New System.Drawing.Size(170, 17)
        Me.CheckBox_detectall.Text = "Detect all addresses"
        '
        'CheckBox_Engine
        '
        Me.CheckBox_Engine.AutoSize = True
        Me.CheckBox_Engine.UseVisualStyleBackColor = True
        Me.CheckBox_Engine.Location = New System.Drawing.Point(6, 40)
        Me.CheckBox_Engine.Name = "CheckBox_Engine"
        Me.CheckBox_Engine.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox_Engine.Text = "Engine"
        '
        'CheckBox_Heater
        '
        Me.CheckBox_Heater.AutoSize = True
        Me.CheckBox_Heater.UseVisualStyleBackColor = True
        Me.CheckBox_Heater.Location = New System.Drawing.Point(106, 40)
        Me.CheckBox_Heater.Name = "CheckBox_Heater"
        Me.CheckBox_Heater.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox_Heater.Text = "Heater"
        '
        'CheckBox_Sonar
        '
        Me.CheckBox_Sonar.AutoSize = True
        Me.CheckBox_Sonar.UseVisualStyleBackColor = True
        Me.CheckBox_Sonar.Location = New System.Drawing.Point(206, 40)
        Me.CheckBox_Sonar.Name = "CheckBox_Sonar"
        Me.CheckBox_Sonar.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox_Sonar.Text = "Sonar"
        '
        'CheckBox_PARK
        '
        Me.CheckBox_PARK.AutoSize = True
        Me.CheckBox_PARK.UseVisualStyleBackColor = True
        Me.CheckBox_PARK.Location = New System.Drawing.Point(306, 40)
        Me.CheckBox_PARK.Name = "CheckBox_PARK"
        Me.CheckBox_PARK.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox_PARK.Text = "PARK"
        '
        'CheckBox_Audio
        '
        Me.CheckBox_Audio.AutoSize = True
        Me.CheckBox_Audio.UseVisualStyleBackColor = True
        Me.CheckBox_Audio.Location = New System.Drawing.Point(6, 62)
        Me.CheckBox_Audio.Name = "CheckBox_Audio"
        Me.CheckBox_Audio.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox_Audio.Text = "Audio"
        '
        'CheckBox_Alarm
        '
        Me.CheckBox_Alarm.AutoSize = True
        Me.CheckBox_Alarm.UseVisualStyleBackColor = True
        Me.CheckBox_Alarm.Location = New System.Drawing.Point(106, 62)
        Me.CheckBox_Alarm.Name = "CheckBox_Alarm"
        Me.CheckBox_Alarm.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox_Alarm.Text = "Alarm"
        '
        'CheckBox_GPL
        '
        Me.CheckBox_GPL.AutoSize = True
        Me.CheckBox_GPL.UseVisualStyleBackColor = True
        Me.CheckBox_GPL.Location = New System.Drawing.Point(206, 62)
        Me.CheckBox_GPL.Name = "CheckBox_GPL"
        Me.CheckBox_GPL.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox_GPL.Text = "GPL"
        '
        'CheckBox_SUS
        '
        Me.CheckBox_SUS.AutoSize = True
        Me.CheckBox_SUS.UseVisualStyleBackColor = True
        Me.CheckBox_SUS.Location = New System.Drawing.Point(306, 62)
        Me.CheckBox_SUS.Name = "CheckBox_SUS"
        Me.CheckBox_SUS.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox_SUS.Text = "SUS"
        '
        'CheckBox_VIT
        '
        Me.CheckBox_VIT.AutoSize = True
        Me.CheckBox_VIT.UseVisualStyleBackColor = True
        Me.CheckBox_VIT.Location = New System.Drawing.Point(6, 84)
        Me.CheckBox_VIT.Name = "CheckBox_VIT"
        Me.CheckBox_VIT.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox_VIT.Text = "VIT"
        '
        'CheckBox_Voice
        '
        Me.CheckBox_Voice.AutoSize = True
        Me.CheckBox_Voice.UseVisualStyleBackColor = True
        Me.CheckBox_Voice.Location = New System.Drawing.Point(106, 84)
        Me.CheckBox_Voice.Name = "CheckBox_Voice"
        Me.CheckBox_Voice.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox_Voice.Text = "Voice"
        '
        'CheckBox_Panel
        '
        Me.CheckBox_Panel.AutoSize = True
        Me.CheckBox_Panel.UseVisualStyleBackColor = True
        Me.CheckBox_Panel.Location = New System.Drawing.Point(206, 84)
        Me.CheckBox_Panel.Name = "CheckBox_Panel"
        Me.CheckBox_Panel.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox_Panel.Text = "Panel"
        '
        'CheckBox_Charger
        '
        Me.CheckBox_Charger.AutoSize = True
        Me.CheckBox_Charger.UseVisualStyleBackColor = True
        Me.CheckBox_Charger.Location = New System.Drawing.Point(306, 84)
        Me.CheckBox_Charger.Name = "CheckBox_Charger"
        Me.CheckBox_Charger.Size = New System.Drawing.Size(79, 17)
        Me.CheckBox_Charger.Text = "Charger"
        '
        'CheckBox_EVE
        '
        Me.CheckBox_EVE.AutoSize = True
        Me.CheckBox_EVE.UseVisualStyleBackColor = True
        Me.CheckBox_EVE.Location = New System.Drawing.Point(6, 106)
        Me.CheckBox_EVE.Name = "CheckBox_EVE"
        Me.CheckBox_EVE.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox_EVE.Text = "EVE"
        '
        'CheckBox_DAV
        '
        Me.CheckBox_DAV.AutoSize = True
        Me.CheckBox_DAV.UseVisualStyleBackColor = True
        Me.CheckBox_DAV.Location = New System.Drawing.Point(106, 106)
        Me.CheckBox_DAV.Name = "CheckBox_DAV"
        Me.CheckBox_DAV.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox_DAV.Text = "DAV"
        '
        'CheckBox_BVA
        '
        Me.CheckBox_BVA.AutoSize = True
        Me.CheckBox_BVA.UseVisualStyleBackColor = True
        Me.CheckBox_BVA.Location = New System.Drawing.Point(206, 106)
        Me.CheckBox_BVA.Name = "CheckBox_BVA"
        Me.CheckBox_BVA.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox_BVA.Text = "BVA"
        '
        'CheckBox_Clutch
        '
        Me.CheckBox_Clutch.AutoSize = True
        Me.CheckBox_Clutch.UseVisualStyleBackColor = True
        Me.CheckBox_Clutch.Location = New System.Drawing.Point(306, 106)
        Me.CheckBox_Clutch.Name = "CheckBox_Clutch"
        Me.CheckBox_Clutch.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox_Clutch.Text = "Clutch"
        '
        'CheckBox_Light
        '
        Me.CheckBox_Light.AutoSize = True
        Me.CheckBox_Light.UseVisualStyleBackColor = True
        Me.CheckBox_Light.Location = New System.Drawing.Point(6, 128)
        Me.CheckBox_Light.Name = "CheckBox_Light"
        Me.CheckBox_Light.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox_Light.Text = "Light"
        '
        'CheckBox_Airbag
        '
        Me.CheckBox_Airbag.AutoSize = True
        Me.CheckBox_Airbag.UseVisualStyleBackColor = True
        Me.CheckBox_Airbag.Location = New System.Drawing.Point(106, 128)
        Me.CheckBox_Airbag.Name = "CheckBox_Airbag"
        Me.CheckBox_Airbag.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox_Airbag.Text = "Airbag"
        '
        'CheckBox_Seats
        '
        Me.CheckBox_Seats.AutoSize = True
        Me.CheckBox_Seats.UseVisualStyleBackColor = True
        Me.CheckBox_Seats.Location = New System.Drawing.Point(206, 128)
        Me.CheckBox_Seats.Name = "CheckBox_Seats"
        Me.CheckBox_Seats.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox_Seats.Text = "Seats"
        '
        'CheckBox_UCH
        '
        Me.CheckBox_UCH.AutoSize = True
        Me.CheckBox_UCH.UseVisualStyleBackColor = True
        Me.CheckBox_UCH.Location = New System.Drawing.Point(306, 128)
        Me.CheckBox_UCH.Name = "CheckBox_UCH"
        Me.CheckBox_UCH.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox_UCH.Text = "UCH"
        '
        'CheckBox64
        '
        Me.CheckBox64.AutoSize = True
        Me.CheckBox64.UseVisualStyleBackColor = True
        Me.CheckBox64.Location = New System.Drawing.Point(306, 150)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox64.Text = "CheckBox64"
        '
        'CheckBox_IR
        '
        Me.CheckBox_IR.AutoSize = True
        Me.CheckBox_IR.UseVisualStyleBackColor = True
        Me.CheckBox_IR.Location = New System.Drawing.Point(6, 150)
        Me.CheckBox_IR.Name = "CheckBox_IR"
        Me.CheckBox_IR.Size = New System.Drawing.Size(44, 17)
        Me.CheckBox_IR.Text = "IR"
        '
        'CheckBox_Aircon
        '
        Me.CheckBox_Aircon.AutoSize = True
        Me.CheckBox_Aircon.UseVisualStyleBackColor = True
        Me.CheckBox_Aircon.Location = New System.Drawing.Point(106, 150)
        Me.CheckBox_Aircon.Name = "CheckBox_Aircon"
        Me.CheckBox_Aircon.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox_Aircon.Text = "Aircon"
        '
        'CheckBox_ABS
        '
        Me.CheckBox_ABS.AutoSize = True
        Me.CheckBox_ABS.UseVisualStyleBackColor = True
        Me.CheckBox_ABS.Location = New System.Drawing.Point(206, 150)
        Me.CheckBox_ABS.Name = "CheckBox_ABS"
        Me.CheckBox_ABS.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox_ABS.Text = "ABS"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(70, 297)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(160, 20)
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(6, 242)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(42, 15)
        Me.Label129.Text = "Engine"
        '
        'TextBox_List_ENGINE
        '
        Me.TextBox_List_ENGINE.Location = New System.Drawing.Point(70, 239)
        Me.TextBox_List_ENGINE.Name = "TextBox_List_ENGINE"
        Me.TextBox_List_ENGINE.Size = New System.Drawing.Size(160, 20)
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(6, 190)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(30, 15)
        Me.Label130.Text = "Car"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(6, 216)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(49, 15)
        Me.Label131.Text = "Chassis"
        '
        'TextBox_List_CHASSIS
        '
        Me.TextBox_List_CHASSIS.Location = New System.Drawing.Point(70, 213)
        Me.TextBox_List_CHASSIS.Name = "TextBox_List_CHASSIS"
        Me.TextBox_List_CHASSIS.Size = New System.Drawing.Size(160, 20)
        '
        'TextBox_List_CAR
        '
        Me.TextBox_List_CAR.Location = New System.Drawing.Point(70, 187)
        Me.TextBox_List_CAR.Name = "TextBox_List_CAR"
        Me.TextBox_List_CAR.Size = New System.Drawing.Size(160, 20)
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(6, 268)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(30, 15)
        Me.Label133.Text = "VIN"
        '
        'TextBox_List_VIN
        '
        Me.TextBox_List_VIN.Location = New System.Drawing.Point(70, 265)
        Me.TextBox_List_VIN.Name = "TextBox_List_VIN"
        Me.TextBox_List_VIN.Size = New System.Drawing.Size(160, 20)
        '
        'TreeView_ECU_List
        '
        Me.TreeView_ECU_List.Location = New System.Drawing.Point(420, 6)
        Me.TreeView_ECU_List.Name = "TreeView_ECU_List"
        Me.TreeView_ECU_List.Size = New System.Drawing.Size(366, 578)
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(6, 300)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(56, 15)
        Me.Label132.Text = "Label132"
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage11)
        Me.TabControl3.Controls.Add(Me.TabPage21)
        Me.TabControl3.Controls.Add(Me.TabPage22)
        Me.TabControl3.Controls.Add(Me.TabPage23)
        Me.TabControl3.Controls.Add(Me.TabPage24)
        Me.TabControl3.Controls.Add(Me.TabPage25)
        Me.TabControl3.Location = New System.Drawing.Point(6, 6)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.Size = New System.Drawing.Size(1156, 674)
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.TextBox19)
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.UseVisualStyleBackColor = True
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(1148, 648)
        Me.TabPage11.Text = "Frames"
        '
        'TextBox19
        '
        Me.TextBox19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox19.Multiline = True
        Me.TextBox19.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox19.Location = New System.Drawing.Point(3, 3)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(200, 200)
        '
        'TabPage21
        '
        Me.TabPage21.Controls.Add(Me.Grid_Fenix)
        Me.TabPage21.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage21.UseVisualStyleBackColor = True
        Me.TabPage21.Location = New System.Drawing.Point(4, 22)
        Me.TabPage21.Name = "TabPage21"
        Me.TabPage21.Size = New System.Drawing.Size(1148, 648)
        Me.TabPage21.Text = "Parameters"
        '
        'TabPage22
        '
        Me.TabPage22.Controls.Add(Me.Grid_fenix_ID)
        Me.TabPage22.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage22.UseVisualStyleBackColor = True
        Me.TabPage22.Location = New System.Drawing.Point(4, 22)
        Me.TabPage22.Name = "TabPage22"
        Me.TabPage22.Size = New System.Drawing.Size(1148, 648)
        Me.TabPage22.Text = "Identification"
        '
        'TabPage23
        '
        Me.TabPage23.Controls.Add(Me.Grid_Fenix_FP)
        Me.TabPage23.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage23.UseVisualStyleBackColor = True
        Me.TabPage23.Location = New System.Drawing.Point(4, 22)
        Me.TabPage23.Name = "TabPage23"
        Me.TabPage23.Size = New System.Drawing.Size(1148, 648)
        Me.TabPage23.Text = "Faults"
        '
        'Grid_Fenix_FP
        '
        Me.Grid_Fenix_FP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_Fenix_FP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_Fenix_FP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36})
        Me.Grid_Fenix_FP.Location = New System.Drawing.Point(3, 3)
        Me.Grid_Fenix_FP.Name = "Grid_Fenix_FP"
        Me.Grid_Fenix_FP.Size = New System.Drawing.Size(200, 200)
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn33.Width = 100
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn34.Width = 300
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn35.Width = 100
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn36.Width = 100
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        '
        'TabPage24
        '
        Me.TabPage24.Controls.Add(Me.Grid_fenix_ET)
        Me.TabPage24.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage24.UseVisualStyleBackColor = True
        Me.TabPage24.Location = New System.Drawing.Point(4, 22)
        Me.TabPage24.Name = "TabPage24"
        Me.TabPage24.Size = New System.Drawing.Size(1148, 648)
        Me.TabPage24.Text = "States"
        '
        'Grid_fenix_ET
        '
        Me.Grid_fenix_ET.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid_fenix_ET.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid_fenix_ET.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40})
        Me.Grid_fenix_ET.Location = New System.Drawing.Point(3, 3)
        Me.Grid_fenix_ET.Name = "Grid_fenix_ET"
        Me.Grid_fenix_ET.Size = New System.Drawing.Size(200, 200)
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn37.Width = 100
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn38.Width = 300
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn39.Width = 100
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.HeaderText = "Unit"
        Me.DataGridViewTextBoxColumn40.Width = 100
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        '
        'TabPage25
        '
        Me.TabPage25.Controls.Add(Me.TextBox20)
        Me.TabPage25.Controls.Add(Me.Button6)
        Me.TabPage25.Controls.Add(Me.DataGridView11)
        Me.TabPage25.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage25.UseVisualStyleBackColor = True
        Me.TabPage25.Location = New System.Drawing.Point(4, 22)
        Me.TabPage25.Name = "TabPage25"
        Me.TabPage25.Size = New System.Drawing.Size(1148, 648)
        Me.TabPage25.Text = "Commands"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(6, 6)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(600, 20)
        '
        'Button6
        '
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Location = New System.Drawing.Point(612, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.Text = "Button6"
        '
        'DataGridView11
        '
        Me.DataGridView11.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView11.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewComboBoxColumn1, Me.DataGridViewButtonColumn1})
        Me.DataGridView11.Location = New System.Drawing.Point(6, 32)
        Me.DataGridView11.Name = "DataGridView11"
        Me.DataGridView11.Size = New System.Drawing.Size(1136, 610)
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.HeaderText = "Code"
        Me.DataGridViewTextBoxColumn41.Width = 100
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn42.Width = 300
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn43.Width = 100
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.HeaderText = "Choice"
        Me.DataGridViewComboBoxColumn1.Width = 100
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.HeaderText = "Output"
        Me.DataGridViewButtonColumn1.Width = 100
        Me.DataGridViewButtonColumn1.Text = "Output"
        Me.DataGridViewButtonColumn1.UseColumnTextForButtonValue = True
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(250, 20)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(168, 15)
        Me.Label119.Text = "XR25 PC: licence and car"
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(600, 20)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(200, 240)
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LogoPictureBox.Location = New System.Drawing.Point(20, 20)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(200, 240)
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(820, 20)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(200, 240)
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(250, 236)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(30, 15)
        Me.Label120.Text = "Year"
        '
        'ComboBox_Year
        '
        Me.ComboBox_Year.FormattingEnabled = True
        Me.ComboBox_Year.Items.AddRange(New Object() {"1980", "1981", "1982", "1983", "1984", "1985", "1986", "1987", "1988", "1989", "1990", "1991", "1992", "1993", "1994", "1995", "1996", "1997", "1998", "1999", "2000", "2001", "2002", "2003", "2004", "2005"})
        Me.ComboBox_Year.Location = New System.Drawing.Point(340, 233)
        Me.ComboBox_Year.Name = "ComboBox_Year"
        Me.ComboBox_Year.Size = New System.Drawing.Size(220, 21)
        '
        'TextBox_Chassis
        '
        Me.TextBox_Chassis.Location = New System.Drawing.Point(340, 173)
        Me.TextBox_Chassis.Name = "TextBox_Chassis"
        Me.TextBox_Chassis.Size = New System.Drawing.Size(220, 21)
        '
        'TextBox_VIN
        '
        Me.TextBox_VIN.Location = New System.Drawing.Point(340, 203)
        Me.TextBox_VIN.Name = "TextBox_VIN"
        Me.TextBox_VIN.Size = New System.Drawing.Size(220, 21)
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(250, 176)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(49, 15)
        Me.Label121.Text = "Chassis"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(250, 206)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(30, 15)
        Me.Label122.Text = "VIN"
        '
        'ComboBox_Entry
        '
        Me.ComboBox_Entry.FormattingEnabled = True
        Me.ComboBox_Entry.Items.AddRange(New Object() {"R5", "Express", "R9", "R11", "R18", "R19", "R20", "R21", "R25", "R30", "Twingo 1", "Clio 1", "Megane 1", "Megane 1 ph2", "Laguna 1", "Laguna 1 ph2", "Safrane", "Safrane ph2", "FUEGO", "Alpine", "Espace 1", "Espace 2", "Espace 3"})
        Me.ComboBox_Entry.Location = New System.Drawing.Point(340, 143)
        Me.ComboBox_Entry.Name = "ComboBox_Entry"
        Me.ComboBox_Entry.Size = New System.Drawing.Size(220, 21)
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(250, 146)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(30, 15)
        Me.Label123.Text = "Car"
        '
        'TextBox_License
        '
        Me.TextBox_License.Location = New System.Drawing.Point(340, 113)
        Me.TextBox_License.Name = "TextBox_License"
        Me.TextBox_License.Size = New System.Drawing.Size(220, 21)
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(250, 116)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(49, 15)
        Me.Label134.Text = "Licence"
        '
        'Cancel
        '
        Me.Cancel.UseVisualStyleBackColor = True
        Me.Cancel.Location = New System.Drawing.Point(415, 270)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(70, 23)
        Me.Cancel.Text = "Cancel"
        '
        'OK
        '
        Me.OK.UseVisualStyleBackColor = True
        Me.OK.Location = New System.Drawing.Point(340, 270)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(70, 23)
        Me.OK.Text = "OK"
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Location = New System.Drawing.Point(340, 83)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.Size = New System.Drawing.Size(220, 21)
        '
        'EngineECULucasDieselToolStripMenuItem3
        '
        Me.EngineECULucasDieselToolStripMenuItem3.Name = "EngineECULucasDieselToolStripMenuItem3"
        Me.EngineECULucasDieselToolStripMenuItem3.Text = "Engine ECU Lucas Diesel"
        '
        'InstrumentPanelToolStripMenuItem1
        '
        Me.InstrumentPanelToolStripMenuItem1.Name = "InstrumentPanelToolStripMenuItem1"
        Me.InstrumentPanelToolStripMenuItem1.Text = "Instrument Panel"
        '
        'EngineECUBoschDieselToolStripMenuItem1
        '
        Me.EngineECUBoschDieselToolStripMenuItem1.Name = "EngineECUBoschDieselToolStripMenuItem1"
        Me.EngineECUBoschDieselToolStripMenuItem1.Text = "Engine ECU Bosch Diesel"
        '
        'EngineECUBoschDieselToolStripMenuItem2
        '
        Me.EngineECUBoschDieselToolStripMenuItem2.Name = "EngineECUBoschDieselToolStripMenuItem2"
        Me.EngineECUBoschDieselToolStripMenuItem2.Text = "Engine ECU Bosch Diesel"
        '
        'MasterToolStripMenuItem
        '
        Me.MasterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ABSTevesToolStripMenuItem4, Me.ABSTevesToolStripMenuItem5, Me.EngineECUBoschDieselToolStripMenuItem3})
        Me.MasterToolStripMenuItem.Name = "MasterToolStripMenuItem"
        Me.MasterToolStripMenuItem.Text = "Master"
        '
        'ABSTevesToolStripMenuItem4
        '
        Me.ABSTevesToolStripMenuItem4.Name = "ABSTevesToolStripMenuItem4"
        Me.ABSTevesToolStripMenuItem4.Text = "ABS Teves"
        '
        'ABSTevesToolStripMenuItem5
        '
        Me.ABSTevesToolStripMenuItem5.Name = "ABSTevesToolStripMenuItem5"
        Me.ABSTevesToolStripMenuItem5.Text = "ABS Teves"
        '
        'EngineECUBoschDieselToolStripMenuItem3
        '
        Me.EngineECUBoschDieselToolStripMenuItem3.Name = "EngineECUBoschDieselToolStripMenuItem3"
        Me.EngineECUBoschDieselToolStripMenuItem3.Text = "Engine ECU Bosch Diesel"
        '
        'SeatsToolStripMenuItem5
        '
        Me.SeatsToolStripMenuItem5.Name = "SeatsToolStripMenuItem5"
        Me.SeatsToolStripMenuItem5.Text = "Seats"
        '
        'ABSBosch4x4ToolStripMenuItem2
        '
        Me.ABSBosch4x4ToolStripMenuItem2.Name = "ABSBosch4x4ToolStripMenuItem2"
        Me.ABSBosch4x4ToolStripMenuItem2.Text = "ABS Bosch 4x4"
        '
        'InfraredKeyToolStripMenuItem2
        '
        Me.InfraredKeyToolStripMenuItem2.Name = "InfraredKeyToolStripMenuItem2"
        Me.InfraredKeyToolStripMenuItem2.Text = "Infrared Key"
        '
        'InfraredKeyToolStripMenuItem3
        '
        Me.InfraredKeyToolStripMenuItem3.Name = "InfraredKeyToolStripMenuItem3"
        Me.InfraredKeyToolStripMenuItem3.Text = "Infrared Key"
        '
        'InfraredKeyToolStripMenuItem1
        '
        Me.InfraredKeyToolStripMenuItem1.Name = "InfraredKeyToolStripMenuItem1"
        Me.InfraredKeyToolStripMenuItem1.Text = "Infrared Key"
        '
        'InfraredKeyToolStripMenuItem5
        '
        Me.InfraredKeyToolStripMenuItem5.Name = "InfraredKeyToolStripMenuItem5"
        Me.InfraredKeyToolStripMenuItem5.Text = "Infrared Key"
        '
        'InfraredKeyToolStripMenuItem7
        '
        Me.InfraredKeyToolStripMenuItem7.Name = "InfraredKeyToolStripMenuItem7"
        Me.InfraredKeyToolStripMenuItem7.Text = "Infrared Key"
        '
        'ABSBendixToolStripMenuItem1
        '
        Me.ABSBendixToolStripMenuItem1.Name = "ABSBendixToolStripMenuItem1"
        Me.ABSBendixToolStripMenuItem1.Text = "ABS Bendix"
        '
        'ABSBendixToolStripMenuItem
        '
        Me.ABSBendixToolStripMenuItem.Name = "ABSBendixToolStripMenuItem"
        Me.ABSBendixToolStripMenuItem.Text = "ABS Bendix"
        '
        'ABSBendixToolStripMenuItem2
        '
        Me.ABSBendixToolStripMenuItem2.Name = "ABSBendixToolStripMenuItem2"
        Me.ABSBendixToolStripMenuItem2.Text = "ABS Bendix"
        '
        'AutomatedClutchToolStripMenuItem1
        '
        Me.AutomatedClutchToolStripMenuItem1.Name = "AutomatedClutchToolStripMenuItem1"
        Me.AutomatedClutchToolStripMenuItem1.Text = "Automated Clutch"
        '
        'Language
        '
        Me.Language.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FrToolStripMenuItem, Me.GbToolStripMenuItem, Me.GermanToolStripMenuItem, Me.ItalianToolStripMenuItem, Me.SpanishToolStripMenuItem})
        Me.Language.Name = "Language"
        Me.Language.Text = "Language"
        '
        'FrToolStripMenuItem
        '
        Me.FrToolStripMenuItem.Name = "FrToolStripMenuItem"
        Me.FrToolStripMenuItem.Text = "Fr"
        '
        'GbToolStripMenuItem
        '
        Me.GbToolStripMenuItem.Name = "GbToolStripMenuItem"
        Me.GbToolStripMenuItem.Text = "Gb"
        '
        'GermanToolStripMenuItem
        '
        Me.GermanToolStripMenuItem.Name = "GermanToolStripMenuItem"
        Me.GermanToolStripMenuItem.Text = "German"
        '
        'ItalianToolStripMenuItem
        '
        Me.ItalianToolStripMenuItem.Name = "ItalianToolStripMenuItem"
        Me.ItalianToolStripMenuItem.Text = "Italian"
        '
        'SpanishToolStripMenuItem
        '
        Me.SpanishToolStripMenuItem.Name = "SpanishToolStripMenuItem"
        Me.SpanishToolStripMenuItem.Text = "Spanish"
        '
        'EngineECUFenixToolStripMenuItem3
        '
        Me.EngineECUFenixToolStripMenuItem3.Name = "EngineECUFenixToolStripMenuItem3"
        Me.EngineECUFenixToolStripMenuItem3.Text = "Engine ECU Fenix"
        '
        'AirconToolStripMenuItem5
        '
        Me.AirconToolStripMenuItem5.Name = "AirconToolStripMenuItem5"
        Me.AirconToolStripMenuItem5.Text = "Aircon"
        '
        'SteeringToolStripMenuItem3
        '
        Me.SteeringToolStripMenuItem3.Name = "SteeringToolStripMenuItem3"
        Me.SteeringToolStripMenuItem3.Text = "Steering"
        '
        'TalkingModuleToolStripMenuItem1
        '
        Me.TalkingModuleToolStripMenuItem1.Name = "TalkingModuleToolStripMenuItem1"
        Me.TalkingModuleToolStripMenuItem1.Text = "Talking Module"
        '
        'RadioTelephoneToolStripMenuItem2
        '
        Me.RadioTelephoneToolStripMenuItem2.Name = "RadioTelephoneToolStripMenuItem2"
        Me.RadioTelephoneToolStripMenuItem2.Text = "Radio Telephone"
        '
        'EngineECUBiturboToolStripMenuItem
        '
        Me.EngineECUBiturboToolStripMenuItem.Name = "EngineECUBiturboToolStripMenuItem"
        Me.EngineECUBiturboToolStripMenuItem.Text = "Engine ECU Biturbo"
        '
        'EngineECUToolStripMenuItem2
        '
        Me.EngineECUToolStripMenuItem2.Name = "EngineECUToolStripMenuItem2"
        Me.EngineECUToolStripMenuItem2.Text = "Engine ECU"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Text = "Fiche 39"
        '
        'EngineECUBoschMotronicToolStripMenuItem1
        '
        Me.EngineECUBoschMotronicToolStripMenuItem1.Name = "EngineECUBoschMotronicToolStripMenuItem1"
        Me.EngineECUBoschMotronicToolStripMenuItem1.Text = "Engine ECU Bosch Motronic"
        '
        'HeadlightToolStripMenuItem1
        '
        Me.HeadlightToolStripMenuItem1.Name = "HeadlightToolStripMenuItem1"
        Me.HeadlightToolStripMenuItem1.Text = "Headlight"
        '
        'EngineECUFenix5ToolStripMenuItem
        '
        Me.EngineECUFenix5ToolStripMenuItem.Name = "EngineECUFenix5ToolStripMenuItem"
        Me.EngineECUFenix5ToolStripMenuItem.Text = "Engine ECU Fenix 5"
        '
        'EngineECUBoschToolStripMenuItem2
        '
        Me.EngineECUBoschToolStripMenuItem2.Name = "EngineECUBoschToolStripMenuItem2"
        Me.EngineECUBoschToolStripMenuItem2.Text = "Engine ECU Bosch"
        '
        'AirconditioningToolStripMenuItem1
        '
        Me.AirconditioningToolStripMenuItem1.Name = "AirconditioningToolStripMenuItem1"
        Me.AirconditioningToolStripMenuItem1.Text = "Airconditioning"
        '
        'ABSTevesToolStripMenuItem2
        '
        Me.ABSTevesToolStripMenuItem2.Name = "ABSTevesToolStripMenuItem2"
        Me.ABSTevesToolStripMenuItem2.Text = "ABS Teves"
        '
        'InfraredKeyToolStripMenuItem4
        '
        Me.InfraredKeyToolStripMenuItem4.Name = "InfraredKeyToolStripMenuItem4"
        Me.InfraredKeyToolStripMenuItem4.Text = "Infrared Key"
        '
        'EngineECULucasDieselToolStripMenuItem5
        '
        Me.EngineECULucasDieselToolStripMenuItem5.Name = "EngineECULucasDieselToolStripMenuItem5"
        Me.EngineECULucasDieselToolStripMenuItem5.Text = "Engine ECU Lucas Diesel"
        '
        'UbicToolStripMenuItem
        '
        Me.UbicToolStripMenuItem.Name = "UbicToolStripMenuItem"
        Me.UbicToolStripMenuItem.Text = "Ubic"
        '
        'AirbagToolStripMenuItem4
        '
        Me.AirbagToolStripMenuItem4.Name = "AirbagToolStripMenuItem4"
        Me.AirbagToolStripMenuItem4.Text = "Airbag"
        '
        'ABSToolStripMenuItem3
        '
        Me.ABSToolStripMenuItem3.Name = "ABSToolStripMenuItem3"
        Me.ABSToolStripMenuItem3.Text = "ABS"
        '
        'ImmobiliserToolStripMenuItem4
        '
        Me.ImmobiliserToolStripMenuItem4.Name = "ImmobiliserToolStripMenuItem4"
        Me.ImmobiliserToolStripMenuItem4.Text = "Immobiliser"
        '
        'SpeedControllerToolStripMenuItem5
        '
        Me.SpeedControllerToolStripMenuItem5.Name = "SpeedControllerToolStripMenuItem5"
        Me.SpeedControllerToolStripMenuItem5.Text = "Speed Controller"
        '
        'Form2
        '
        Me.ClientSize = New System.Drawing.Size(1180, 740)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Form2"
        Me.Text = "XR25 PC"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage16.PerformLayout()
        Me.TabPage17.ResumeLayout(False)
        Me.TabPage17.PerformLayout()
        Me.TabPage18.ResumeLayout(False)
        Me.TabPage18.PerformLayout()
        Me.TabPage19.ResumeLayout(False)
        Me.TabPage19.PerformLayout()
        Me.TabPage20.ResumeLayout(False)
        Me.TabPage20.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage21.ResumeLayout(False)
        Me.TabPage21.PerformLayout()
        Me.TabPage22.ResumeLayout(False)
        Me.TabPage22.PerformLayout()
        Me.TabPage23.ResumeLayout(False)
        Me.TabPage23.PerformLayout()
        Me.TabPage24.ResumeLayout(False)
        Me.TabPage24.PerformLayout()
        Me.TabPage25.ResumeLayout(False)
        Me.TabPage25.PerformLayout()
        CType(Me.Grid_Fenix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_fenix_ID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMSChart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_OBD_ID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_OBD_PL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_OBD_FP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_OBD_ET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_OBD_Op, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView_ECU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_Fenix_FP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid_fenix_ET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
