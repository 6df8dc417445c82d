Partial Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents CabrioControlToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirconToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSiemensToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeatsToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirconToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuspensionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SteeringToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSTevesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumentPanelToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSagemDieselToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents InfraredKeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECULucasDieselToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoschMotronicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUFenixToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUACDelcoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUMagnetiMarelliToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVAMToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSagemSafirToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUFenixToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfraredKeyToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElectricVehicleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElectricVehicleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECULucasDieselToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoschDieselToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EDC16BoschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents S3000SagemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SID301SiemensToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FicheIVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents IntelligentConnectionBoxToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntelligentConnectionBoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUFenixToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImmobiliserToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UCHToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GearboxToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUFenixToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumentPanelToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUDieselToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransponderIRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransponderRFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GearboxToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GearboxToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedControlToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedControlToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedControlToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedControlToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents R11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
