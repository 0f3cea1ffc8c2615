Partial Class frmImportWizard
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreatmentDate5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dose5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalCost5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BatchNumber5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Comment5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeightsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeighDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ObsCodeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PerformanceGroupToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnimalSaleDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuyerCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgentContactCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransporterContactCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VehicleRegistrationNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleVenueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentRecievedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGPFreeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendorDecNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnimalPurchaseDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmountPaidToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SexToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BirthdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeightAtPurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgentContactCodeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransporterContactCodeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VehicleRegistrationNoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VenueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentMadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferStatusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGPFreeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendorDecNoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OldAnimalIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
