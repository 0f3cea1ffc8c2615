Partial Class frmImportWizard
    Inherits System.Windows.Forms.Form

    Friend WithEvents EyePigmentRightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegoStatusMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegoDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OwnerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BreederMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnimalDiaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateOfNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Line1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TradingNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhoneHomeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhoneBusinessToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PhoneMobileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalutationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientTypeCode1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientTypeCode2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SocietyMembershipNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommentToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccreditationNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendorTagNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QACompliantToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QASystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartnersNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactType2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactTyupe3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COntactType4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents COntactType5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
