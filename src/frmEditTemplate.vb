' Declares the controls and private state for one part of a Windows Forms form. The controls are a
' large set of menu items and one combo box, and the state is a template identifier, a file path,
' an array of column mappings, three flags and a column index. Every control field is Friend
' WithEvents, so code in other parts of the partial class can bind event handlers with Handles
' clauses, and other types in the assembly can reach the controls. The Excel interop import brings
' that library's type names into scope unqualified for every part of this class declared in this
' file.
Imports Microsoft.Office.Interop.Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEditTemplate
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new object to a WithEvents field detaches Handles-bound handlers from the old
    ''' object and attaches them to the new one. Setting the field to Nothing detaches them and
    ''' attaches nothing.
    ''' </summary>
    Friend WithEvents ContactDiaryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovementDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovedToLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    ''' <summary>
    ''' Fields with a trailing 1, such as this one and AgentContactCodeToolStripMenuItem, are
    ''' separate fields holding separate menu items. A handler bound to one does not run when the
    ''' other is clicked, so a change in behaviour may have to be made to both.
    ''' </summary>
    Friend WithEvents AgentContactCodeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransporterContactCodeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VehicleRegistrationNoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VenueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaymentMadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransferStatusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HGPFreeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendorDecNoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OldAnimalIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorrectionCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegoStatusMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegoDateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OwnerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BreederMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PregTestsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PregTestDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WetDryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConditionScoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhoTestedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WeeksPregnentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Renaming a control field like this one means also renaming every Handles clause and every
    ''' reference that names it. Otherwise the compile fails or the handler binding is lost.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlternativeIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NLISIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SocietyIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnimalElectIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnimalTagToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TailTagToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LeftEarTattooToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightEarTattooToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupCode1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupCode2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupCode3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupCode4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MobToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ComboBox selection events such as SelectedIndexChanged also fire when items or the selection
    ''' are changed from code, not only when the user changes them, so any handler bound here runs
    ''' during programmatic updates too.
    ''' </summary>
    Friend WithEvents cbSheetName As System.Windows.Forms.ComboBox
    Friend WithEvents ByIVFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImplantDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddressLine1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddressLine2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LotNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Class Level Variables"
    ''' <summary>
    ''' Holds a Guid value rather than a reference, so it always has a value, even before it is
    ''' assigned.
    ''' </summary>
    Private _EditTemplate As Guid
    ''' <summary>
    ''' Defaults to Nothing until assigned, so string members called on it before assignment throw
    ''' NullReferenceException.
    ''' </summary>
    Private _SampleFile As String
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or given a size with
    ''' ReDim. Calling UBound on it, indexing it or running For Each over it before then throws.
    ''' ReDim without Preserve discards any mappings already stored.
    ''' </summary>
    Private ColumnMaps() As clColumnMapping
    ''' <summary>
    ''' Like the next two Boolean fields, it starts as False when the form instance is created and
    ''' keeps its value across calls until code sets it.
    ''' </summary>
    Private FileLoaded As Boolean
    Private SaveRequired As Boolean
    Private FormLoading As Boolean
    ''' <summary>
    ''' Starts at 0. Zero is also the first index of a zero-based collection, so 0 alone does not
    ''' show whether a column has actually been selected.
    ''' </summary>
    Private CurrentSelColumn As Integer
#End Region

End Class
