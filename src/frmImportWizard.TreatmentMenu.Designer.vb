Partial Class frmImportWizard
    Inherits System.Windows.Forms.Form

    Friend WithEvents TraitCode4ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitDate4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitValue4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitCode5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitCode5ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitDate5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TraitValue5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObsCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformanceGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreatmentDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Procedure1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Treatment1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreatmentDate1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dose1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalCost1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchNumber1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Comment1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Procedure2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Treatment2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreatmentDate2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dose2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalCost2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchNumber2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Comment2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Procedure3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Treatment3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreatmentDate3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dose3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalCost3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchNumber3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Comment3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Procedure4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Treatment4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreatmentDate4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dose4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalCost4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchNumber4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Comment4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Procedure5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Treatment5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
