Partial Class Form2
    Inherits System.Windows.Forms.Form


    Friend WithEvents SteeringToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABS4x2BoschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABS4x4BoschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Clio2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Megane2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Laguna2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSiriusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSiriusToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSiriusToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Espace2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutXR25PCToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisteringKeyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomatedClutchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Connect12PinFTDIInterfaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectVAGCOMInterfaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedControllerToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedControllerToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVAMBMJToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVAMBMJToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents R9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVAMToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents R18ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVAMToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVAMToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents R20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVAMToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVAMToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BVAMToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlpineD500ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUFenixToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUMagnetiMarelliToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUAXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSagemSafirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KangooToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSagemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSiemensToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUMagnetiMarelliToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUSagemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUACDelcoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoscjToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUFenixToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoschMotronicToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECULucasDieselToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
End Class
