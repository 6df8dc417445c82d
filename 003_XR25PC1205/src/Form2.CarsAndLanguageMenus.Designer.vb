Partial Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents EngineECULucasDieselToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InstrumentPanelToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoschDieselToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoschDieselToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSTevesToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSTevesToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoschDieselToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeatsToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSBosch4x4ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfraredKeyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfraredKeyToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfraredKeyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfraredKeyToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfraredKeyToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSBendixToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSBendixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSBendixToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomatedClutchToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Language As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GermanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpanishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUFenixToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirconToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SteeringToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TalkingModuleToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadioTelephoneToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBiturboToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoschMotronicToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeadlightToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUFenix5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECUBoschToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirconditioningToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSTevesToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfraredKeyToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EngineECULucasDieselToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UbicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AirbagToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ABSToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImmobiliserToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedControllerToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem

End Class
