Partial Class frmImportWizard
    Inherits System.Windows.Forms.Form

    Friend WithEvents DirectionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PropertyNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactDiaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovementDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovedToLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MatingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MatingDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DamTagToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SireTagToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MatingEndDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MatingTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmbryoIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumberInBirthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DonorDamTagToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SireCertificateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformanceGroupToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutcomeCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalvingEaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AIProgramCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AIBatchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrawsUsedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorrectionCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformanceDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitCode1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitCode1ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitDate1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitValue1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitCode2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitCode2ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitDate2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitValue2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitCode3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitCode3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitDate3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitValue3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitCode4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
