' Routes the Click events of the wizard's column menu items into one shared routine,
' MenuItemClick. Each handler here forwards only its sender and drops the EventArgs. The clicked
' ToolStripMenuItem object is therefore the only thing that tells MenuItemClick which choice was
' made. No handler keeps state or does work of its own. Adding a new column choice needs two
' things: the menu item itself, and either one more forwarding handler or one more entry in an
' existing Handles list.
#Region "Imports"

Imports System
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports RTP = RichTextBoxPrintCtrl

#End Region

Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form


#Region "Column menu item handlers"

    ''' <summary>
    ''' Every handler below follows this pattern. The Handles clause ties the method to one item's
    ''' Click event, and VB only allows that when the item is declared WithEvents. If the item is
    ''' renamed or removed, this clause stops compiling and must be changed along with it. Only
    ''' sender is passed on, so no per-item value is hard-coded in any handler; all item-specific
    ''' behaviour depends on the item object that MenuItemClick receives.
    ''' </summary>
    Private Sub HornStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HornStatusToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

    Private Sub PrefixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrefixToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

    Private Sub SuffixToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuffixToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

    Private Sub BloodtypingNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BloodtypingNumberToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub


    Private Sub NoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoteToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

    ''' <summary>
    ''' Bound to the item named ToolStripMenuItem1. The method name gives no hint of which column
    ''' the item stands for, so locate the item by that field name before changing or moving this
    ''' handler.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub

    Private Sub EyePigmentRightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EyePigmentRightToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

    Private Sub LeftEarTattooToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftEarTattooToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub RightEarTattooToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightEarTattooToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

    Private Sub ByIVFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByIVFToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

    Private Sub ImplantDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImplantDateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub MobToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MobToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub GroupCode3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCode3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

    Private Sub GroupCode4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupCode4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub LotNoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LotNoToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub SaleDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleDateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub BuyerCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyerCodeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub AmountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub AgentContactCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgentContactCodeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
   
    Private Sub TransporterContactCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransporterContactCodeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub VehicleRegistrationNoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VehicleRegistrationNoToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub SaleVenueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaleVenueToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PaymentRecievedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentRecievedToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TransferStatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferStatusToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub HGPFreeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGPFreeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub VendorDecNoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VendorDecNoToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PurchaseDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchaseDateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PurchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
   
    Private Sub AmountPaidToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountPaidToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub SexToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SexToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub BirthdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BirthdateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub WeightAtPurchaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeightAtPurchaseToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    ''' <summary>
    ''' This handler and the next few with a 1 suffix (TransporterContactCode,
    ''' VehicleRegistrationNo, TransferStatus, HGPFree, VendorDecNo) are bound to items separate
    ''' from the similarly named items handled earlier. Because each handler passes its own sender,
    ''' MenuItemClick receives this exact item object, not its namesake. The two handlers cannot be
    ''' merged by name alone without also keeping both items in a Handles list.
    ''' </summary>
    Private Sub AgentContactCodeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgentContactCodeToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TransporterContactCodeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransporterContactCodeToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub VehicleRegistrationNoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VehicleRegistrationNoToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub VenueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VenueToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PaymentMadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PaymentMadeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TransferStatusToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransferStatusToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub HGPFreeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGPFreeToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub VendorDecNoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VendorDecNoToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub OldAnimalIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OldAnimalIDToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub DateOfNoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateOfNoteToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Line1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Line1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TitleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub FirstNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstNameToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub LastNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastNameToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub MiddToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiddToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PostCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostCodeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub ClientCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientCodeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub ClientNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenuItemClick(sender)

    End Sub
    Private Sub TradingNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TradingNameToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub NamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NamesToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub AddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenuItemClick(sender)

    End Sub
    Private Sub TownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TownToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub StateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub CountryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountryToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PhoneHomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhoneHomeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PhoneBusinessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhoneBusinessToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub FaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FaxToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PhoneMobileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhoneMobileToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    
    Private Sub SalutationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalutationToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub ClientTypeCode1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientTypeCode1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
   
    Private Sub ClientTypeCode2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientTypeCode2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub SocietyMembershipNoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SocietyMembershipNoToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub CommentToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub AccreditationNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccreditationNumberToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub VendorTagNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VendorTagNumberToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
  
    Private Sub QACompliantToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QACompliantToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub QASystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QASystemToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PartnersNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartnersNameToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub EmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub ContactType2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactType2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub ContactTyupe3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactTyupe3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub COntactType4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COntactType4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub COntactType5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COntactType5ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub DirectionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirectionsToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PropertyNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertyNameToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub ActiveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub AddressLine1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressLine1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub AddressLine2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressLine2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    ''' <summary>
    ''' DateToolStripMenuItem1 and NoteToolStripMenuItem1 are distinct items from
    ''' NoteToolStripMenuItem near the top of the region. Each has its own Handles binding, so
    ''' clicking either one passes only that item to MenuItemClick.
    ''' </summary>
    Private Sub DateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub NoteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoteToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub MovementDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovementDateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub MovedToLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovedToLocationToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    ''' <summary>
    ''' Five numbered sets follow, each with three handlers for code, date and value (1 through 5),
    ''' and every item is bound separately. All of them forward in the same way, so the set number
    ''' reaches MenuItemClick only through which item object arrives as sender. Adding a sixth set
    ''' means adding three items and three handlers, or listing the new items in an existing Handles
    ''' clause.
    ''' </summary>
    Private Sub TraitCode1ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitCode1ToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitDate1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitDate1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitValue1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitValue1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitCode2ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitCode2ToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitDate2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitDate2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitValue2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitValue2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitCode3ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitCode3ToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitDate3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitDate3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitValue3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitValue3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitCode4ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitCode4ToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitDate4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitDate4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitValue4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitValue4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitCode5ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitCode5ToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitDate5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitDate5ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TraitValue5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TraitValue5ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub ObsCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObsCodeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PerformanceGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformanceGroupToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    ''' <summary>
    ''' Five numbered sets follow, each with six handlers: Treatment, TreatmentDate, Dose,
    ''' TotalCost, BatchNumber and Comment, for 1 through 5. That makes thirty bindings that differ
    ''' only in the item they listen to, and each one passes its item unchanged to MenuItemClick.
    ''' </summary>
    Private Sub Treatment1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Treatment1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TreatmentDate1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreatmentDate1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Dose1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dose1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TotalCost1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalCost1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub BatchNumber1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchNumber1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Comment1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comment1ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Treatment2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Treatment2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TreatmentDate2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreatmentDate2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Dose2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dose2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TotalCost2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalCost2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub BatchNumber2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchNumber2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Comment2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comment2ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Treatment3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Treatment3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TreatmentDate3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreatmentDate3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Dose3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dose3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TotalCost3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalCost3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub BatchNumber3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchNumber3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Comment3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comment3ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Treatment4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Treatment4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TreatmentDate4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreatmentDate4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Dose4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dose4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TotalCost4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalCost4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub BatchNumber4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchNumber4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Comment4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comment4ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Treatment5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Treatment5ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TreatmentDate5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreatmentDate5ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Dose5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dose5ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub TotalCost5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotalCost5ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub BatchNumber5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchNumber5ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub Comment5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comment5ToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub WeighDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeighDateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub WeightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeightToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    ''' <summary>
    ''' ObsCodeToolStripMenuItem1 and PerformanceGroupToolStripMenuItem1 are separate items from the
    ''' ObsCode and PerformanceGroup items bound earlier. PerformanceGroupToolStripMenuItem2,
    ''' further down, is a third such item. Each click delivers only its own item object.
    ''' </summary>
    Private Sub ObsCodeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObsCodeToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PerformanceGroupToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformanceGroupToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub WorksheetNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WorksheetNameToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub MatingDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatingDateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub DamTagToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DamTagToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub
    Private Sub SireTagToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SireTagToolStripMenuItem1.Click
        MenuItemClick(sender)

    End Sub

    Private Sub MatingDateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MenuItemClick(sender)
    End Sub
    Private Sub MatingEndDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatingEndDateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub MatingTypeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatingTypeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub EmbryoIDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmbryoIDToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

    Private Sub NumberInBirthToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumberInBirthToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub DonorDamTagToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonorDamTagToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub SireCertificateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SireCertificateToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub PerformanceGroupToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerformanceGroupToolStripMenuItem2.Click
        MenuItemClick(sender)

    End Sub
    Private Sub OutcomeCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutcomeCodeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub CalvingEaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalvingEaseToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub CommentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CommentToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub AIProgramCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AIProgramCodeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub AIBatchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AIBatchToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub StrawsUsedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrawsUsedToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    Private Sub CorrectionCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorrectionCodeToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub
    ''' <summary>
    ''' One method serves six items through a single Handles list: PregTestDate, Result, WetDry,
    ''' ConditionScore, WhoTested and WeeksPregnent. The method name reflects only the first item.
    ''' sender is whichever of the six was clicked, so MenuItemClick still gets the right item.
    ''' Another item can be attached here by appending its Click event to this list, with no new
    ''' method needed.
    ''' </summary>
    Private Sub PregTestDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PregTestDateToolStripMenuItem.Click, ResultToolStripMenuItem.Click, WetDryToolStripMenuItem.Click, ConditionScoreToolStripMenuItem.Click, WhoTestedToolStripMenuItem.Click, WeeksPregnentToolStripMenuItem.Click
        MenuItemClick(sender)

    End Sub

#End Region

End Class
