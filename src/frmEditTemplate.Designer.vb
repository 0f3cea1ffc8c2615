Partial Class frmEditTemplate
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditTemplate))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbSheetName = New System.Windows.Forms.ComboBox
        Me.lblSheetName = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbLinesToSkip = New System.Windows.Forms.TextBox
        Me.lblTextQualifier = New System.Windows.Forms.Label
        Me.cb_AddSpaces = New System.Windows.Forms.CheckBox
        Me.tbRowDelimiter = New System.Windows.Forms.TextBox
        Me.lblRowDelimiter = New System.Windows.Forms.Label
        Me.tbTextQualifier = New System.Windows.Forms.TextBox
        Me.cbColNames = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbFileFormat = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.dgvSampleFile = New System.Windows.Forms.DataGridView
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnLoadSampleFile = New System.Windows.Forms.Button
        Me.btnFileChooser = New System.Windows.Forms.Button
        Me.tbSampleFileName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.tsbUndo = New System.Windows.Forms.ToolStripButton
        Me.tsbHelp = New System.Windows.Forms.ToolStripButton
        Me.tsbClose = New System.Windows.Forms.ToolStripButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.tbDesc = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnimalInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.AnimalTagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SocietyIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DefaultIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NLISIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnimalElectIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlternativeIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LeftEarTattooToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightEarTattooToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TailTagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupCode1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupCode2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupCode3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupCode4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MobToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BreedCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DOBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BirthYearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FateDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColourToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConcievedByAIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImplantedByToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClassificationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DamTagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SireTagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GradeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HornStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrefixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SuffixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BloodtypingNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EyePigmentRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegoStatusMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegoDateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OwnerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BreederMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ByIVFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImplantDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnimalDiaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DateOfNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Line1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClientCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TradingNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TitleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LastNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MiddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddressLine1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddressLine2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PostCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CountryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhoneHomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhoneBusinessToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PhoneMobileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SalutationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClientTypeCode1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClientTypeCode2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SocietyMembershipNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AccreditationNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VendorTagNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QACompliantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QASystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PartnersNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactType2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactTyupe3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.COntactType4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.COntactType5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DirectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PropertyNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactDiaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NoteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MovementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MovementDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MovedToLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MatingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MatingDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DamTagToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SireTagToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MatingEndDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MatingTypeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmbryoIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NumberInBirthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DonorDamTagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SireCertificateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PerformanceGroupToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.OutcomeCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CalvingEaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CommentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AIProgramCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AIBatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StrawsUsedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CorrectionCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PerformanceDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode1ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitDate1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitValue1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode2ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitDate2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitValue2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitDate3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitValue3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitDate4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitValue4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitCode5ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitDate5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TraitValue5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ObsCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PerformanceGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TreatmentDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Procedure1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Treatment1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TreatmentDate1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Dose1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TotalCost1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchNumber1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Comment1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Procedure2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Treatment2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TreatmentDate2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Dose2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TotalCost2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchNumber2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Comment2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Procedure3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Treatment3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TreatmentDate3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Dose3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TotalCost3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchNumber3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Comment3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Procedure4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Treatment4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TreatmentDate4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Dose4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TotalCost4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchNumber4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Comment4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Procedure5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Treatment5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TreatmentDate5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Dose5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TotalCost5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BatchNumber5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Comment5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WeightsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WeighDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WeightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ObsCodeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PerformanceGroupToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AnimalSaleDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuyerCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AmountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AgentContactCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransporterContactCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VehicleRegistrationNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleVenueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PaymentRecievedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HGPFreeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VendorDecNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnimalPurchaseDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AmountPaidToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SexToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BirthdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WeightAtPurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AgentContactCodeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TransporterContactCodeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.VehicleRegistrationNoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.VenueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PaymentMadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TransferStatusToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HGPFreeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.VendorDecNoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OldAnimalIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnimalWorksheetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WorksheetNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PregTestsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PregTestDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WetDryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConditionScoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WhoTestedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WeeksPregnentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LotNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvSampleFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbSheetName)
        Me.GroupBox1.Controls.Add(Me.lblSheetName)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.tbLinesToSkip)
        Me.GroupBox1.Controls.Add(Me.lblTextQualifier)
        Me.GroupBox1.Controls.Add(Me.cb_AddSpaces)
        Me.GroupBox1.Controls.Add(Me.tbRowDelimiter)
        Me.GroupBox1.Controls.Add(Me.lblRowDelimiter)
        Me.GroupBox1.Controls.Add(Me.tbTextQualifier)
        Me.GroupBox1.Controls.Add(Me.cbColNames)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cbFileFormat)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(787, 78)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "File Format Info"
        '
        'cbSheetName
        '
        Me.cbSheetName.FormattingEnabled = True
        Me.cbSheetName.Location = New System.Drawing.Point(81, 53)
        Me.cbSheetName.Name = "cbSheetName"
        Me.cbSheetName.Size = New System.Drawing.Size(155, 21)
        Me.cbSheetName.TabIndex = 14
        '
        'lblSheetName
        '
        Me.lblSheetName.AutoSize = True
        Me.lblSheetName.Location = New System.Drawing.Point(9, 56)
        Me.lblSheetName.Name = "lblSheetName"
        Me.lblSheetName.Size = New System.Drawing.Size(69, 13)
        Me.lblSheetName.TabIndex = 12
        Me.lblSheetName.Text = "Sheet Name:"
        Me.lblSheetName.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(575, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Lines to Skip:"
        '
        'tbLinesToSkip
        '
        Me.tbLinesToSkip.Location = New System.Drawing.Point(652, 53)
        Me.tbLinesToSkip.Name = "tbLinesToSkip"
        Me.tbLinesToSkip.Size = New System.Drawing.Size(41, 20)
        Me.tbLinesToSkip.TabIndex = 10
        '
        'lblTextQualifier
        '
        Me.lblTextQualifier.AutoSize = True
        Me.lblTextQualifier.Location = New System.Drawing.Point(414, 32)
        Me.lblTextQualifier.Name = "lblTextQualifier"
        Me.lblTextQualifier.Size = New System.Drawing.Size(72, 13)
        Me.lblTextQualifier.TabIndex = 9
        Me.lblTextQualifier.Text = "Text Qualifier:"
        '
        'cb_AddSpaces
        '
        Me.cb_AddSpaces.AutoSize = True
        Me.cb_AddSpaces.Location = New System.Drawing.Point(575, 14)
        Me.cb_AddSpaces.Name = "cb_AddSpaces"
        Me.cb_AddSpaces.Size = New System.Drawing.Size(154, 17)
        Me.cb_AddSpaces.TabIndex = 8
        Me.cb_AddSpaces.Text = "Add missing space to EID's"
        Me.cb_AddSpaces.UseVisualStyleBackColor = True
        '
        'tbRowDelimiter
        '
        Me.tbRowDelimiter.Location = New System.Drawing.Point(348, 29)
        Me.tbRowDelimiter.Name = "tbRowDelimiter"
        Me.tbRowDelimiter.Size = New System.Drawing.Size(41, 20)
        Me.tbRowDelimiter.TabIndex = 6
        '
        'lblRowDelimiter
        '
        Me.lblRowDelimiter.AutoSize = True
        Me.lblRowDelimiter.Location = New System.Drawing.Point(254, 32)
        Me.lblRowDelimiter.Name = "lblRowDelimiter"
        Me.lblRowDelimiter.Size = New System.Drawing.Size(88, 13)
        Me.lblRowDelimiter.TabIndex = 5
        Me.lblRowDelimiter.Text = "Column Delimiter:"
        '
        'tbTextQualifier
        '
        Me.tbTextQualifier.Location = New System.Drawing.Point(488, 29)
        Me.tbTextQualifier.Name = "tbTextQualifier"
        Me.tbTextQualifier.Size = New System.Drawing.Size(41, 20)
        Me.tbTextQualifier.TabIndex = 4
        '
        'cbColNames
        '
        Me.cbColNames.AutoSize = True
        Me.cbColNames.Location = New System.Drawing.Point(575, 33)
        Me.cbColNames.Name = "cbColNames"
        Me.cbColNames.Size = New System.Drawing.Size(188, 17)
        Me.cbColNames.TabIndex = 2
        Me.cbColNames.Text = "First Row Contains Column Names"
        Me.cbColNames.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Format:"
        '
        'cbFileFormat
        '
        Me.cbFileFormat.FormattingEnabled = True
        Me.cbFileFormat.Items.AddRange(New Object() {"Delimited", "Excel"})
        Me.cbFileFormat.Location = New System.Drawing.Point(54, 29)
        Me.cbFileFormat.Name = "cbFileFormat"
        Me.cbFileFormat.Size = New System.Drawing.Size(182, 21)
        Me.cbFileFormat.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RichTextBox1)
        Me.GroupBox2.Controls.Add(Me.dgvSampleFile)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 244)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(787, 386)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Column Mapping"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 16)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(781, 367)
        Me.RichTextBox1.TabIndex = 1
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'dgvSampleFile
        '
        Me.dgvSampleFile.AllowUserToAddRows = False
        Me.dgvSampleFile.AllowUserToDeleteRows = False
        Me.dgvSampleFile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSampleFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSampleFile.Location = New System.Drawing.Point(3, 16)
        Me.dgvSampleFile.Name = "dgvSampleFile"
        Me.dgvSampleFile.ReadOnly = True
        Me.dgvSampleFile.Size = New System.Drawing.Size(781, 367)
        Me.dgvSampleFile.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnLoadSampleFile)
        Me.GroupBox3.Controls.Add(Me.btnFileChooser)
        Me.GroupBox3.Controls.Add(Me.tbSampleFileName)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 152)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(787, 86)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sample File"
        '
        'btnLoadSampleFile
        '
        Me.btnLoadSampleFile.Enabled = False
        Me.btnLoadSampleFile.Location = New System.Drawing.Point(71, 53)
        Me.btnLoadSampleFile.Name = "btnLoadSampleFile"
        Me.btnLoadSampleFile.Size = New System.Drawing.Size(107, 23)
        Me.btnLoadSampleFile.TabIndex = 10
        Me.btnLoadSampleFile.Text = "Load Selected File"
        Me.btnLoadSampleFile.UseVisualStyleBackColor = True
        '
        'btnFileChooser
        '
        Me.btnFileChooser.Location = New System.Drawing.Point(719, 23)
        Me.btnFileChooser.Name = "btnFileChooser"
        Me.btnFileChooser.Size = New System.Drawing.Size(24, 23)
        Me.btnFileChooser.TabIndex = 9
        Me.btnFileChooser.Text = "..."
        Me.btnFileChooser.UseVisualStyleBackColor = True
        '
        'tbSampleFileName
        '
        Me.tbSampleFileName.Location = New System.Drawing.Point(71, 26)
        Me.tbSampleFileName.Name = "tbSampleFileName"
        Me.tbSampleFileName.Size = New System.Drawing.Size(642, 20)
        Me.tbSampleFileName.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "File Name:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox4, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 65.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 84.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 92.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(838, 633)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSave, Me.tsbUndo, Me.tsbHelp, Me.tsbClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(797, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.TableLayoutPanel1.SetRowSpan(Me.ToolStrip1, 4)
        Me.ToolStrip1.Size = New System.Drawing.Size(41, 633)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(38, 51)
        Me.btnSave.Text = "Save"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSave.ToolTipText = "Edit Selected Template"
        '
        'tsbUndo
        '
        Me.tsbUndo.Image = CType(resources.GetObject("tsbUndo.Image"), System.Drawing.Image)
        Me.tsbUndo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbUndo.Name = "tsbUndo"
        Me.tsbUndo.Size = New System.Drawing.Size(38, 51)
        Me.tsbUndo.Text = "Undo"
        Me.tsbUndo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbHelp
        '
        Me.tsbHelp.Image = CType(resources.GetObject("tsbHelp.Image"), System.Drawing.Image)
        Me.tsbHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelp.Name = "tsbHelp"
        Me.tsbHelp.Size = New System.Drawing.Size(38, 51)
        Me.tsbHelp.Text = "Help"
        Me.tsbHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbClose
        '
        Me.tsbClose.Image = CType(resources.GetObject("tsbClose.Image"), System.Drawing.Image)
        Me.tsbClose.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbClose.Name = "tsbClose"
        Me.tsbClose.Size = New System.Drawing.Size(38, 51)
        Me.tsbClose.Text = "Close"
        Me.tsbClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbClose.ToolTipText = "Delete Selected Template"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.tbDesc)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.tbName)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(787, 59)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Template Info"
        '
        'tbDesc
        '
        Me.tbDesc.Location = New System.Drawing.Point(348, 28)
        Me.tbDesc.Name = "tbDesc"
        Me.tbDesc.Size = New System.Drawing.Size(410, 20)
        Me.tbDesc.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(282, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Description:"
        '
        'tbName
        '
        Me.tbName.Location = New System.Drawing.Point(54, 28)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(214, 20)
        Me.tbName.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Name:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoneToolStripMenuItem, Me.AnimalInfoToolStripMenuItem, Me.AnimalDiaryToolStripMenuItem, Me.ContactDataToolStripMenuItem, Me.ContactDiaryToolStripMenuItem, Me.MovementToolStripMenuItem, Me.MatingsToolStripMenuItem, Me.PerformanceDataToolStripMenuItem, Me.TreatmentDataToolStripMenuItem, Me.WeightsToolStripMenuItem, Me.AnimalSaleDataToolStripMenuItem, Me.AnimalPurchaseDataToolStripMenuItem, Me.AnimalWorksheetsToolStripMenuItem, Me.PregTestsToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(191, 334)
        '
        'NoneToolStripMenuItem
        '
        Me.NoneToolStripMenuItem.Name = "NoneToolStripMenuItem"
        Me.NoneToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.NoneToolStripMenuItem.Text = "None"
        '
        'AnimalInfoToolStripMenuItem
        '
        Me.AnimalInfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.BreedCodeToolStripMenuItem, Me.SexToolStripMenuItem, Me.DOBToolStripMenuItem, Me.BirthYearToolStripMenuItem, Me.FateToolStripMenuItem, Me.FateDateToolStripMenuItem, Me.ColourToolStripMenuItem, Me.ConcievedByAIToolStripMenuItem, Me.ImplantedByToolStripMenuItem, Me.ClassificationToolStripMenuItem, Me.DamTagToolStripMenuItem, Me.SireTagToolStripMenuItem, Me.GradeToolStripMenuItem, Me.HornStatusToolStripMenuItem, Me.PrefixToolStripMenuItem, Me.SuffixToolStripMenuItem, Me.BloodtypingNumberToolStripMenuItem, Me.NoteToolStripMenuItem, Me.ToolStripMenuItem1, Me.EyePigmentRightToolStripMenuItem, Me.RegoStatusMenuItem, Me.RegoDateMenuItem, Me.OwnerMenuItem, Me.BreederMenuItem, Me.ByIVFToolStripMenuItem, Me.ImplantDateToolStripMenuItem, Me.LotNoToolStripMenuItem})
        Me.AnimalInfoToolStripMenuItem.Name = "AnimalInfoToolStripMenuItem"
        Me.AnimalInfoToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AnimalInfoToolStripMenuItem.Text = "Animal Data"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnimalTagToolStripMenuItem, Me.SocietyIDToolStripMenuItem, Me.DefaultIDToolStripMenuItem, Me.NLISIDToolStripMenuItem, Me.AnimalElectIDToolStripMenuItem, Me.AlternativeIDToolStripMenuItem, Me.LeftEarTattooToolStripMenuItem, Me.RightEarTattooToolStripMenuItem, Me.TailTagToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem2.Text = "Animal ID's"
        '
        'AnimalTagToolStripMenuItem
        '
        Me.AnimalTagToolStripMenuItem.Name = "AnimalTagToolStripMenuItem"
        Me.AnimalTagToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AnimalTagToolStripMenuItem.Text = "Animal Tag"
        '
        'SocietyIDToolStripMenuItem
        '
        Me.SocietyIDToolStripMenuItem.Name = "SocietyIDToolStripMenuItem"
        Me.SocietyIDToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SocietyIDToolStripMenuItem.Text = "Society ID"
        '
        'DefaultIDToolStripMenuItem
        '
        Me.DefaultIDToolStripMenuItem.Name = "DefaultIDToolStripMenuItem"
        Me.DefaultIDToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.DefaultIDToolStripMenuItem.Text = "DefaultID"
        '
        'NLISIDToolStripMenuItem
        '
        Me.NLISIDToolStripMenuItem.Name = "NLISIDToolStripMenuItem"
        Me.NLISIDToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.NLISIDToolStripMenuItem.Text = "National ID (NLIS)"
        '
        'AnimalElectIDToolStripMenuItem
        '
        Me.AnimalElectIDToolStripMenuItem.Name = "AnimalElectIDToolStripMenuItem"
        Me.AnimalElectIDToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AnimalElectIDToolStripMenuItem.Text = "Elect ID (EID)"
        '
        'AlternativeIDToolStripMenuItem
        '
        Me.AlternativeIDToolStripMenuItem.Name = "AlternativeIDToolStripMenuItem"
        Me.AlternativeIDToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AlternativeIDToolStripMenuItem.Text = "Alternative ID"
        '
        'LeftEarTattooToolStripMenuItem
        '
        Me.LeftEarTattooToolStripMenuItem.Name = "LeftEarTattooToolStripMenuItem"
        Me.LeftEarTattooToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.LeftEarTattooToolStripMenuItem.Text = "Left Ear Tattoo"
        '
        'RightEarTattooToolStripMenuItem
        '
        Me.RightEarTattooToolStripMenuItem.Name = "RightEarTattooToolStripMenuItem"
        Me.RightEarTattooToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RightEarTattooToolStripMenuItem.Text = "Right Ear Tattoo"
        '
        'TailTagToolStripMenuItem
        '
        Me.TailTagToolStripMenuItem.Name = "TailTagToolStripMenuItem"
        Me.TailTagToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.TailTagToolStripMenuItem.Text = "Tail Tag"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GroupCode1ToolStripMenuItem, Me.GroupCode2ToolStripMenuItem, Me.GroupCode3ToolStripMenuItem, Me.GroupCode4ToolStripMenuItem, Me.MobToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem3.Text = "Animal Groups"
        '
        'GroupCode1ToolStripMenuItem
        '
        Me.GroupCode1ToolStripMenuItem.Name = "GroupCode1ToolStripMenuItem"
        Me.GroupCode1ToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.GroupCode1ToolStripMenuItem.Text = "Group Code 1"
        '
        'GroupCode2ToolStripMenuItem
        '
        Me.GroupCode2ToolStripMenuItem.Name = "GroupCode2ToolStripMenuItem"
        Me.GroupCode2ToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.GroupCode2ToolStripMenuItem.Text = "Group Code 2"
        '
        'GroupCode3ToolStripMenuItem
        '
        Me.GroupCode3ToolStripMenuItem.Name = "GroupCode3ToolStripMenuItem"
        Me.GroupCode3ToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.GroupCode3ToolStripMenuItem.Text = "Group Code 3"
        '
        'GroupCode4ToolStripMenuItem
        '
        Me.GroupCode4ToolStripMenuItem.Name = "GroupCode4ToolStripMenuItem"
        Me.GroupCode4ToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.GroupCode4ToolStripMenuItem.Text = "Group Code 4"
        '
        'MobToolStripMenuItem
        '
        Me.MobToolStripMenuItem.Name = "MobToolStripMenuItem"
        Me.MobToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.MobToolStripMenuItem.Text = "Mob"
        '
        'BreedCodeToolStripMenuItem
        '
        Me.BreedCodeToolStripMenuItem.Name = "BreedCodeToolStripMenuItem"
        Me.BreedCodeToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.BreedCodeToolStripMenuItem.Text = "Breed Code"
        '
        'SexToolStripMenuItem
        '
        Me.SexToolStripMenuItem.Name = "SexToolStripMenuItem"
        Me.SexToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.SexToolStripMenuItem.Text = "Sex"
        '
        'DOBToolStripMenuItem
        '
        Me.DOBToolStripMenuItem.Name = "DOBToolStripMenuItem"
        Me.DOBToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DOBToolStripMenuItem.Text = "DOB"
        '
        'BirthYearToolStripMenuItem
        '
        Me.BirthYearToolStripMenuItem.Name = "BirthYearToolStripMenuItem"
        Me.BirthYearToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.BirthYearToolStripMenuItem.Text = "Birth Year"
        '
        'FateToolStripMenuItem
        '
        Me.FateToolStripMenuItem.Name = "FateToolStripMenuItem"
        Me.FateToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.FateToolStripMenuItem.Text = "Fate"
        '
        'FateDateToolStripMenuItem
        '
        Me.FateDateToolStripMenuItem.Name = "FateDateToolStripMenuItem"
        Me.FateDateToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.FateDateToolStripMenuItem.Text = "Fate Date"
        '
        'ColourToolStripMenuItem
        '
        Me.ColourToolStripMenuItem.Name = "ColourToolStripMenuItem"
        Me.ColourToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ColourToolStripMenuItem.Text = "Colour"
        '
        'ConcievedByAIToolStripMenuItem
        '
        Me.ConcievedByAIToolStripMenuItem.Name = "ConcievedByAIToolStripMenuItem"
        Me.ConcievedByAIToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ConcievedByAIToolStripMenuItem.Text = "Concieved by AI"
        '
        'ImplantedByToolStripMenuItem
        '
        Me.ImplantedByToolStripMenuItem.Name = "ImplantedByToolStripMenuItem"
        Me.ImplantedByToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ImplantedByToolStripMenuItem.Text = "Implanted by ET"
        '
        'ClassificationToolStripMenuItem
        '
        Me.ClassificationToolStripMenuItem.Name = "ClassificationToolStripMenuItem"
        Me.ClassificationToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ClassificationToolStripMenuItem.Text = "Classification"
        '
        'DamTagToolStripMenuItem
        '
        Me.DamTagToolStripMenuItem.Name = "DamTagToolStripMenuItem"
        Me.DamTagToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.DamTagToolStripMenuItem.Text = "Dam Tag"
        '
        'SireTagToolStripMenuItem
        '
        Me.SireTagToolStripMenuItem.Name = "SireTagToolStripMenuItem"
        Me.SireTagToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.SireTagToolStripMenuItem.Text = "Sire Tag"
        '
        'GradeToolStripMenuItem
        '
        Me.GradeToolStripMenuItem.Name = "GradeToolStripMenuItem"
        Me.GradeToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.GradeToolStripMenuItem.Text = "Grade"
        '
        'HornStatusToolStripMenuItem
        '
        Me.HornStatusToolStripMenuItem.Name = "HornStatusToolStripMenuItem"
        Me.HornStatusToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.HornStatusToolStripMenuItem.Text = "Horn Status"
        '
        'PrefixToolStripMenuItem
        '
        Me.PrefixToolStripMenuItem.Name = "PrefixToolStripMenuItem"
        Me.PrefixToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.PrefixToolStripMenuItem.Text = "Prefix"
        '
        'SuffixToolStripMenuItem
        '
        Me.SuffixToolStripMenuItem.Name = "SuffixToolStripMenuItem"
        Me.SuffixToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.SuffixToolStripMenuItem.Text = "Suffix"
        '
        'BloodtypingNumberToolStripMenuItem
        '
        Me.BloodtypingNumberToolStripMenuItem.Name = "BloodtypingNumberToolStripMenuItem"
        Me.BloodtypingNumberToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.BloodtypingNumberToolStripMenuItem.Text = "Bloodtyping Number"
        '
        'NoteToolStripMenuItem
        '
        Me.NoteToolStripMenuItem.Name = "NoteToolStripMenuItem"
        Me.NoteToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.NoteToolStripMenuItem.Text = "Note"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem1.Text = "Eye Pigment (Left)"
        '
        'EyePigmentRightToolStripMenuItem
        '
        Me.EyePigmentRightToolStripMenuItem.Name = "EyePigmentRightToolStripMenuItem"
        Me.EyePigmentRightToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.EyePigmentRightToolStripMenuItem.Text = "Eye Pigment (Right)"
        '
        'RegoStatusMenuItem
        '
        Me.RegoStatusMenuItem.Name = "RegoStatusMenuItem"
        Me.RegoStatusMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.RegoStatusMenuItem.Text = "Rego Status"
        '
        'RegoDateMenuItem
        '
        Me.RegoDateMenuItem.Name = "RegoDateMenuItem"
        Me.RegoDateMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.RegoDateMenuItem.Text = "Rego Date"
        '
        'OwnerMenuItem
        '
        Me.OwnerMenuItem.Name = "OwnerMenuItem"
        Me.OwnerMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.OwnerMenuItem.Text = "Owner"
        '
        'BreederMenuItem
        '
        Me.BreederMenuItem.Name = "BreederMenuItem"
        Me.BreederMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.BreederMenuItem.Text = "Breeder"
        '
        'ByIVFToolStripMenuItem
        '
        Me.ByIVFToolStripMenuItem.Name = "ByIVFToolStripMenuItem"
        Me.ByIVFToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ByIVFToolStripMenuItem.Text = "By IVF"
        '
        'ImplantDateToolStripMenuItem
        '
        Me.ImplantDateToolStripMenuItem.Name = "ImplantDateToolStripMenuItem"
        Me.ImplantDateToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ImplantDateToolStripMenuItem.Text = "Implant Date"
        '
        'AnimalDiaryToolStripMenuItem
        '
        Me.AnimalDiaryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateOfNoteToolStripMenuItem, Me.Line1ToolStripMenuItem})
        Me.AnimalDiaryToolStripMenuItem.Name = "AnimalDiaryToolStripMenuItem"
        Me.AnimalDiaryToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AnimalDiaryToolStripMenuItem.Text = "Animal Diary"
        '
        'DateOfNoteToolStripMenuItem
        '
        Me.DateOfNoteToolStripMenuItem.Name = "DateOfNoteToolStripMenuItem"
        Me.DateOfNoteToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.DateOfNoteToolStripMenuItem.Text = "Date of Note"
        '
        'Line1ToolStripMenuItem
        '
        Me.Line1ToolStripMenuItem.Name = "Line1ToolStripMenuItem"
        Me.Line1ToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.Line1ToolStripMenuItem.Text = "Animal Note"
        '
        'ContactDataToolStripMenuItem
        '
        Me.ContactDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientCodeToolStripMenuItem, Me.TradingNameToolStripMenuItem, Me.NamesToolStripMenuItem, Me.AddressLine1ToolStripMenuItem, Me.AddressLine2ToolStripMenuItem, Me.TownToolStripMenuItem, Me.StateToolStripMenuItem, Me.PostCodeToolStripMenuItem, Me.CountryToolStripMenuItem, Me.PhoneHomeToolStripMenuItem, Me.PhoneBusinessToolStripMenuItem, Me.PhoneMobileToolStripMenuItem, Me.FaxToolStripMenuItem, Me.SalutationToolStripMenuItem, Me.ClientTypeCode1ToolStripMenuItem, Me.ClientTypeCode2ToolStripMenuItem, Me.SocietyMembershipNoToolStripMenuItem, Me.CommentToolStripMenuItem1, Me.AccreditationNumberToolStripMenuItem, Me.VendorTagNumberToolStripMenuItem, Me.QACompliantToolStripMenuItem, Me.QASystemToolStripMenuItem, Me.PartnersNameToolStripMenuItem, Me.EmailToolStripMenuItem, Me.ContactType2ToolStripMenuItem, Me.ContactTyupe3ToolStripMenuItem, Me.COntactType4ToolStripMenuItem, Me.COntactType5ToolStripMenuItem, Me.DirectionsToolStripMenuItem, Me.PropertyNameToolStripMenuItem})
        Me.ContactDataToolStripMenuItem.Name = "ContactDataToolStripMenuItem"
        Me.ContactDataToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ContactDataToolStripMenuItem.Text = "Contact Data"
        '
        'ClientCodeToolStripMenuItem
        '
        Me.ClientCodeToolStripMenuItem.Name = "ClientCodeToolStripMenuItem"
        Me.ClientCodeToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ClientCodeToolStripMenuItem.Text = "Client Code"
        '
        'TradingNameToolStripMenuItem
        '
        Me.TradingNameToolStripMenuItem.Name = "TradingNameToolStripMenuItem"
        Me.TradingNameToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.TradingNameToolStripMenuItem.Text = "Trading Name"
        '
        'NamesToolStripMenuItem
        '
        Me.NamesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TitleToolStripMenuItem, Me.FirstNameToolStripMenuItem, Me.LastNameToolStripMenuItem, Me.MiddToolStripMenuItem})
        Me.NamesToolStripMenuItem.Name = "NamesToolStripMenuItem"
        Me.NamesToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.NamesToolStripMenuItem.Text = "Names"
        '
        'TitleToolStripMenuItem
        '
        Me.TitleToolStripMenuItem.Name = "TitleToolStripMenuItem"
        Me.TitleToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.TitleToolStripMenuItem.Text = "Title"
        '
        'FirstNameToolStripMenuItem
        '
        Me.FirstNameToolStripMenuItem.Name = "FirstNameToolStripMenuItem"
        Me.FirstNameToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FirstNameToolStripMenuItem.Text = "First Name"
        '
        'LastNameToolStripMenuItem
        '
        Me.LastNameToolStripMenuItem.Name = "LastNameToolStripMenuItem"
        Me.LastNameToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.LastNameToolStripMenuItem.Text = "Last Name"
        '
        'MiddToolStripMenuItem
        '
        Me.MiddToolStripMenuItem.Name = "MiddToolStripMenuItem"
        Me.MiddToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.MiddToolStripMenuItem.Text = "Middle Name(s)"
        '
        'AddressLine1ToolStripMenuItem
        '
        Me.AddressLine1ToolStripMenuItem.Name = "AddressLine1ToolStripMenuItem"
        Me.AddressLine1ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AddressLine1ToolStripMenuItem.Text = "Address Line 1"
        '
        'AddressLine2ToolStripMenuItem
        '
        Me.AddressLine2ToolStripMenuItem.Name = "AddressLine2ToolStripMenuItem"
        Me.AddressLine2ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AddressLine2ToolStripMenuItem.Text = "Address Line 2"
        '
        'TownToolStripMenuItem
        '
        Me.TownToolStripMenuItem.Name = "TownToolStripMenuItem"
        Me.TownToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.TownToolStripMenuItem.Text = "Town"
        '
        'StateToolStripMenuItem
        '
        Me.StateToolStripMenuItem.Name = "StateToolStripMenuItem"
        Me.StateToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.StateToolStripMenuItem.Text = "State"
        '
        'PostCodeToolStripMenuItem
        '
        Me.PostCodeToolStripMenuItem.Name = "PostCodeToolStripMenuItem"
        Me.PostCodeToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PostCodeToolStripMenuItem.Text = "Post Code"
        '
        'CountryToolStripMenuItem
        '
        Me.CountryToolStripMenuItem.Name = "CountryToolStripMenuItem"
        Me.CountryToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CountryToolStripMenuItem.Text = "Country"
        '
        'PhoneHomeToolStripMenuItem
        '
        Me.PhoneHomeToolStripMenuItem.Name = "PhoneHomeToolStripMenuItem"
        Me.PhoneHomeToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PhoneHomeToolStripMenuItem.Text = "Phone (Home)"
        '
        'PhoneBusinessToolStripMenuItem
        '
        Me.PhoneBusinessToolStripMenuItem.Name = "PhoneBusinessToolStripMenuItem"
        Me.PhoneBusinessToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PhoneBusinessToolStripMenuItem.Text = "Phone (Business)"
        '
        'PhoneMobileToolStripMenuItem
        '
        Me.PhoneMobileToolStripMenuItem.Name = "PhoneMobileToolStripMenuItem"
        Me.PhoneMobileToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PhoneMobileToolStripMenuItem.Text = "Phone (Mobile)"
        '
        'FaxToolStripMenuItem
        '
        Me.FaxToolStripMenuItem.Name = "FaxToolStripMenuItem"
        Me.FaxToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.FaxToolStripMenuItem.Text = "Fax"
        '
        'SalutationToolStripMenuItem
        '
        Me.SalutationToolStripMenuItem.Name = "SalutationToolStripMenuItem"
        Me.SalutationToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SalutationToolStripMenuItem.Text = "Salutation"
        '
        'ClientTypeCode1ToolStripMenuItem
        '
        Me.ClientTypeCode1ToolStripMenuItem.Name = "ClientTypeCode1ToolStripMenuItem"
        Me.ClientTypeCode1ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ClientTypeCode1ToolStripMenuItem.Text = "Client Type Code 1"
        '
        'ClientTypeCode2ToolStripMenuItem
        '
        Me.ClientTypeCode2ToolStripMenuItem.Name = "ClientTypeCode2ToolStripMenuItem"
        Me.ClientTypeCode2ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ClientTypeCode2ToolStripMenuItem.Text = "Client Type Code 2"
        '
        'SocietyMembershipNoToolStripMenuItem
        '
        Me.SocietyMembershipNoToolStripMenuItem.Name = "SocietyMembershipNoToolStripMenuItem"
        Me.SocietyMembershipNoToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SocietyMembershipNoToolStripMenuItem.Text = "Society Membership No"
        '
        'CommentToolStripMenuItem1
        '
        Me.CommentToolStripMenuItem1.Name = "CommentToolStripMenuItem1"
        Me.CommentToolStripMenuItem1.Size = New System.Drawing.Size(201, 22)
        Me.CommentToolStripMenuItem1.Text = "Comment"
        '
        'AccreditationNumberToolStripMenuItem
        '
        Me.AccreditationNumberToolStripMenuItem.Name = "AccreditationNumberToolStripMenuItem"
        Me.AccreditationNumberToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.AccreditationNumberToolStripMenuItem.Text = "Accreditation Number"
        '
        'VendorTagNumberToolStripMenuItem
        '
        Me.VendorTagNumberToolStripMenuItem.Name = "VendorTagNumberToolStripMenuItem"
        Me.VendorTagNumberToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.VendorTagNumberToolStripMenuItem.Text = "Vendor Tag Number"
        '
        'QACompliantToolStripMenuItem
        '
        Me.QACompliantToolStripMenuItem.Name = "QACompliantToolStripMenuItem"
        Me.QACompliantToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.QACompliantToolStripMenuItem.Text = "QA Compliant"
        '
        'QASystemToolStripMenuItem
        '
        Me.QASystemToolStripMenuItem.Name = "QASystemToolStripMenuItem"
        Me.QASystemToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.QASystemToolStripMenuItem.Text = "QA System"
        '
        'PartnersNameToolStripMenuItem
        '
        Me.PartnersNameToolStripMenuItem.Name = "PartnersNameToolStripMenuItem"
        Me.PartnersNameToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PartnersNameToolStripMenuItem.Text = "Partner's Name"
        '
        'EmailToolStripMenuItem
        '
        Me.EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        Me.EmailToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.EmailToolStripMenuItem.Text = "Email"
        '
        'ContactType2ToolStripMenuItem
        '
        Me.ContactType2ToolStripMenuItem.Name = "ContactType2ToolStripMenuItem"
        Me.ContactType2ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ContactType2ToolStripMenuItem.Text = "Contact Type 2"
        '
        'ContactTyupe3ToolStripMenuItem
        '
        Me.ContactTyupe3ToolStripMenuItem.Name = "ContactTyupe3ToolStripMenuItem"
        Me.ContactTyupe3ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ContactTyupe3ToolStripMenuItem.Text = "Contact Type 3"
        '
        'COntactType4ToolStripMenuItem
        '
        Me.COntactType4ToolStripMenuItem.Name = "COntactType4ToolStripMenuItem"
        Me.COntactType4ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.COntactType4ToolStripMenuItem.Text = "Contact Type 4"
        '
        'COntactType5ToolStripMenuItem
        '
        Me.COntactType5ToolStripMenuItem.Name = "COntactType5ToolStripMenuItem"
        Me.COntactType5ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.COntactType5ToolStripMenuItem.Text = "Contact Type 5"
        '
        'DirectionsToolStripMenuItem
        '
        Me.DirectionsToolStripMenuItem.Name = "DirectionsToolStripMenuItem"
        Me.DirectionsToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.DirectionsToolStripMenuItem.Text = "Directions"
        '
        'PropertyNameToolStripMenuItem
        '
        Me.PropertyNameToolStripMenuItem.Name = "PropertyNameToolStripMenuItem"
        Me.PropertyNameToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PropertyNameToolStripMenuItem.Text = "Property Name"
        '
        'ContactDiaryToolStripMenuItem
        '
        Me.ContactDiaryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateToolStripMenuItem1, Me.NoteToolStripMenuItem1})
        Me.ContactDiaryToolStripMenuItem.Name = "ContactDiaryToolStripMenuItem"
        Me.ContactDiaryToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ContactDiaryToolStripMenuItem.Text = "Contact Diary"
        '
        'DateToolStripMenuItem1
        '
        Me.DateToolStripMenuItem1.Name = "DateToolStripMenuItem1"
        Me.DateToolStripMenuItem1.Size = New System.Drawing.Size(145, 22)
        Me.DateToolStripMenuItem1.Text = "Date of Note"
        '
        'NoteToolStripMenuItem1
        '
        Me.NoteToolStripMenuItem1.Name = "NoteToolStripMenuItem1"
        Me.NoteToolStripMenuItem1.Size = New System.Drawing.Size(145, 22)
        Me.NoteToolStripMenuItem1.Text = "Contact Note"
        '
        'MovementToolStripMenuItem
        '
        Me.MovementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovementDateToolStripMenuItem, Me.MovedToLocationToolStripMenuItem})
        Me.MovementToolStripMenuItem.Name = "MovementToolStripMenuItem"
        Me.MovementToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.MovementToolStripMenuItem.Text = "Movement"
        '
        'MovementDateToolStripMenuItem
        '
        Me.MovementDateToolStripMenuItem.Name = "MovementDateToolStripMenuItem"
        Me.MovementDateToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.MovementDateToolStripMenuItem.Text = "Movement Date"
        '
        'MovedToLocationToolStripMenuItem
        '
        Me.MovedToLocationToolStripMenuItem.Name = "MovedToLocationToolStripMenuItem"
        Me.MovedToLocationToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.MovedToLocationToolStripMenuItem.Text = "Moved To Location"
        '
        'MatingsToolStripMenuItem
        '
        Me.MatingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MatingDateToolStripMenuItem, Me.DamTagToolStripMenuItem1, Me.SireTagToolStripMenuItem1, Me.MatingEndDateToolStripMenuItem, Me.MatingTypeToolStripMenuItem, Me.EmbryoIDToolStripMenuItem, Me.NumberInBirthToolStripMenuItem, Me.DonorDamTagToolStripMenuItem, Me.SireCertificateToolStripMenuItem, Me.PerformanceGroupToolStripMenuItem2, Me.OutcomeCodeToolStripMenuItem, Me.CalvingEaseToolStripMenuItem, Me.CommentToolStripMenuItem, Me.AIProgramCodeToolStripMenuItem, Me.AIBatchToolStripMenuItem, Me.StrawsUsedToolStripMenuItem, Me.CorrectionCodeToolStripMenuItem})
        Me.MatingsToolStripMenuItem.Name = "MatingsToolStripMenuItem"
        Me.MatingsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.MatingsToolStripMenuItem.Text = "Matings"
        '
        'MatingDateToolStripMenuItem
        '
        Me.MatingDateToolStripMenuItem.Name = "MatingDateToolStripMenuItem"
        Me.MatingDateToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.MatingDateToolStripMenuItem.Text = "Mating Date"
        '
        'DamTagToolStripMenuItem1
        '
        Me.DamTagToolStripMenuItem1.Name = "DamTagToolStripMenuItem1"
        Me.DamTagToolStripMenuItem1.Size = New System.Drawing.Size(178, 22)
        Me.DamTagToolStripMenuItem1.Text = "Mated Dam Tag"
        '
        'SireTagToolStripMenuItem1
        '
        Me.SireTagToolStripMenuItem1.Name = "SireTagToolStripMenuItem1"
        Me.SireTagToolStripMenuItem1.Size = New System.Drawing.Size(178, 22)
        Me.SireTagToolStripMenuItem1.Text = "Mated Sire Tag"
        '
        'MatingEndDateToolStripMenuItem
        '
        Me.MatingEndDateToolStripMenuItem.Name = "MatingEndDateToolStripMenuItem"
        Me.MatingEndDateToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.MatingEndDateToolStripMenuItem.Text = "Mating End Date"
        '
        'MatingTypeToolStripMenuItem
        '
        Me.MatingTypeToolStripMenuItem.Name = "MatingTypeToolStripMenuItem"
        Me.MatingTypeToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.MatingTypeToolStripMenuItem.Text = "Mating Type"
        '
        'EmbryoIDToolStripMenuItem
        '
        Me.EmbryoIDToolStripMenuItem.Name = "EmbryoIDToolStripMenuItem"
        Me.EmbryoIDToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.EmbryoIDToolStripMenuItem.Text = "EmbryoID"
        '
        'NumberInBirthToolStripMenuItem
        '
        Me.NumberInBirthToolStripMenuItem.Name = "NumberInBirthToolStripMenuItem"
        Me.NumberInBirthToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.NumberInBirthToolStripMenuItem.Text = "Number In Birth"
        '
        'DonorDamTagToolStripMenuItem
        '
        Me.DonorDamTagToolStripMenuItem.Name = "DonorDamTagToolStripMenuItem"
        Me.DonorDamTagToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.DonorDamTagToolStripMenuItem.Text = "Donor Dam Tag"
        '
        'SireCertificateToolStripMenuItem
        '
        Me.SireCertificateToolStripMenuItem.Name = "SireCertificateToolStripMenuItem"
        Me.SireCertificateToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.SireCertificateToolStripMenuItem.Text = "Sire Certificate"
        '
        'PerformanceGroupToolStripMenuItem2
        '
        Me.PerformanceGroupToolStripMenuItem2.Name = "PerformanceGroupToolStripMenuItem2"
        Me.PerformanceGroupToolStripMenuItem2.Size = New System.Drawing.Size(178, 22)
        Me.PerformanceGroupToolStripMenuItem2.Text = "Performance Group"
        '
        'OutcomeCodeToolStripMenuItem
        '
        Me.OutcomeCodeToolStripMenuItem.Name = "OutcomeCodeToolStripMenuItem"
        Me.OutcomeCodeToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.OutcomeCodeToolStripMenuItem.Text = "Outcome Code"
        '
        'CalvingEaseToolStripMenuItem
        '
        Me.CalvingEaseToolStripMenuItem.Name = "CalvingEaseToolStripMenuItem"
        Me.CalvingEaseToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.CalvingEaseToolStripMenuItem.Text = "Calving Ease"
        '
        'CommentToolStripMenuItem
        '
        Me.CommentToolStripMenuItem.Name = "CommentToolStripMenuItem"
        Me.CommentToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.CommentToolStripMenuItem.Text = "Comment"
        '
        'AIProgramCodeToolStripMenuItem
        '
        Me.AIProgramCodeToolStripMenuItem.Name = "AIProgramCodeToolStripMenuItem"
        Me.AIProgramCodeToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.AIProgramCodeToolStripMenuItem.Text = "AI Program Code"
        '
        'AIBatchToolStripMenuItem
        '
        Me.AIBatchToolStripMenuItem.Name = "AIBatchToolStripMenuItem"
        Me.AIBatchToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.AIBatchToolStripMenuItem.Text = "AI Batch"
        '
        'StrawsUsedToolStripMenuItem
        '
        Me.StrawsUsedToolStripMenuItem.Name = "StrawsUsedToolStripMenuItem"
        Me.StrawsUsedToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.StrawsUsedToolStripMenuItem.Text = "Straws Used"
        '
        'CorrectionCodeToolStripMenuItem
        '
        Me.CorrectionCodeToolStripMenuItem.Name = "CorrectionCodeToolStripMenuItem"
        Me.CorrectionCodeToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.CorrectionCodeToolStripMenuItem.Text = "Correction Code"
        '
        'PerformanceDataToolStripMenuItem
        '
        Me.PerformanceDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TraitCode1ToolStripMenuItem, Me.TraitCode2ToolStripMenuItem, Me.TraitCode3ToolStripMenuItem, Me.TraitCode4ToolStripMenuItem, Me.TraitCode5ToolStripMenuItem, Me.ObsCodeToolStripMenuItem, Me.PerformanceGroupToolStripMenuItem})
        Me.PerformanceDataToolStripMenuItem.Name = "PerformanceDataToolStripMenuItem"
        Me.PerformanceDataToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PerformanceDataToolStripMenuItem.Text = "Traits"
        '
        'TraitCode1ToolStripMenuItem
        '
        Me.TraitCode1ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TraitCode1ToolStripMenuItem1, Me.TraitDate1ToolStripMenuItem, Me.TraitValue1ToolStripMenuItem})
        Me.TraitCode1ToolStripMenuItem.Name = "TraitCode1ToolStripMenuItem"
        Me.TraitCode1ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.TraitCode1ToolStripMenuItem.Text = "Trait Code 1"
        '
        'TraitCode1ToolStripMenuItem1
        '
        Me.TraitCode1ToolStripMenuItem1.Name = "TraitCode1ToolStripMenuItem1"
        Me.TraitCode1ToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.TraitCode1ToolStripMenuItem1.Text = "Trait Code 1"
        '
        'TraitDate1ToolStripMenuItem
        '
        Me.TraitDate1ToolStripMenuItem.Name = "TraitDate1ToolStripMenuItem"
        Me.TraitDate1ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitDate1ToolStripMenuItem.Text = "Trait Date 1"
        '
        'TraitValue1ToolStripMenuItem
        '
        Me.TraitValue1ToolStripMenuItem.Name = "TraitValue1ToolStripMenuItem"
        Me.TraitValue1ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitValue1ToolStripMenuItem.Text = "Trait Value 1"
        '
        'TraitCode2ToolStripMenuItem
        '
        Me.TraitCode2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TraitCode2ToolStripMenuItem1, Me.TraitDate2ToolStripMenuItem, Me.TraitValue2ToolStripMenuItem})
        Me.TraitCode2ToolStripMenuItem.Name = "TraitCode2ToolStripMenuItem"
        Me.TraitCode2ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.TraitCode2ToolStripMenuItem.Text = "Trait Code 2"
        '
        'TraitCode2ToolStripMenuItem1
        '
        Me.TraitCode2ToolStripMenuItem1.Name = "TraitCode2ToolStripMenuItem1"
        Me.TraitCode2ToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.TraitCode2ToolStripMenuItem1.Text = "Trait Code 2"
        '
        'TraitDate2ToolStripMenuItem
        '
        Me.TraitDate2ToolStripMenuItem.Name = "TraitDate2ToolStripMenuItem"
        Me.TraitDate2ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitDate2ToolStripMenuItem.Text = "Trait Date 2"
        '
        'TraitValue2ToolStripMenuItem
        '
        Me.TraitValue2ToolStripMenuItem.Name = "TraitValue2ToolStripMenuItem"
        Me.TraitValue2ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitValue2ToolStripMenuItem.Text = "Trait Value 2"
        '
        'TraitCode3ToolStripMenuItem
        '
        Me.TraitCode3ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TraitCode3ToolStripMenuItem1, Me.TraitDate3ToolStripMenuItem, Me.TraitValue3ToolStripMenuItem})
        Me.TraitCode3ToolStripMenuItem.Name = "TraitCode3ToolStripMenuItem"
        Me.TraitCode3ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.TraitCode3ToolStripMenuItem.Text = "Trait Code 3"
        '
        'TraitCode3ToolStripMenuItem1
        '
        Me.TraitCode3ToolStripMenuItem1.Name = "TraitCode3ToolStripMenuItem1"
        Me.TraitCode3ToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.TraitCode3ToolStripMenuItem1.Text = "Trait Code 3"
        '
        'TraitDate3ToolStripMenuItem
        '
        Me.TraitDate3ToolStripMenuItem.Name = "TraitDate3ToolStripMenuItem"
        Me.TraitDate3ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitDate3ToolStripMenuItem.Text = "Trait Date 3"
        '
        'TraitValue3ToolStripMenuItem
        '
        Me.TraitValue3ToolStripMenuItem.Name = "TraitValue3ToolStripMenuItem"
        Me.TraitValue3ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitValue3ToolStripMenuItem.Text = "Trait Value 3"
        '
        'TraitCode4ToolStripMenuItem
        '
        Me.TraitCode4ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TraitCode4ToolStripMenuItem1, Me.TraitDate4ToolStripMenuItem, Me.TraitValue4ToolStripMenuItem})
        Me.TraitCode4ToolStripMenuItem.Name = "TraitCode4ToolStripMenuItem"
        Me.TraitCode4ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.TraitCode4ToolStripMenuItem.Text = "Trait Code 4"
        '
        'TraitCode4ToolStripMenuItem1
        '
        Me.TraitCode4ToolStripMenuItem1.Name = "TraitCode4ToolStripMenuItem1"
        Me.TraitCode4ToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.TraitCode4ToolStripMenuItem1.Text = "Trait Code 4"
        '
        'TraitDate4ToolStripMenuItem
        '
        Me.TraitDate4ToolStripMenuItem.Name = "TraitDate4ToolStripMenuItem"
        Me.TraitDate4ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitDate4ToolStripMenuItem.Text = "Trait Date 4"
        '
        'TraitValue4ToolStripMenuItem
        '
        Me.TraitValue4ToolStripMenuItem.Name = "TraitValue4ToolStripMenuItem"
        Me.TraitValue4ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitValue4ToolStripMenuItem.Text = "Trait Value 4"
        '
        'TraitCode5ToolStripMenuItem
        '
        Me.TraitCode5ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TraitCode5ToolStripMenuItem1, Me.TraitDate5ToolStripMenuItem, Me.TraitValue5ToolStripMenuItem})
        Me.TraitCode5ToolStripMenuItem.Name = "TraitCode5ToolStripMenuItem"
        Me.TraitCode5ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.TraitCode5ToolStripMenuItem.Text = "Trait Code 5"
        '
        'TraitCode5ToolStripMenuItem1
        '
        Me.TraitCode5ToolStripMenuItem1.Name = "TraitCode5ToolStripMenuItem1"
        Me.TraitCode5ToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.TraitCode5ToolStripMenuItem1.Text = "Trait Code 5"
        '
        'TraitDate5ToolStripMenuItem
        '
        Me.TraitDate5ToolStripMenuItem.Name = "TraitDate5ToolStripMenuItem"
        Me.TraitDate5ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitDate5ToolStripMenuItem.Text = "Trait Date 5"
        '
        'TraitValue5ToolStripMenuItem
        '
        Me.TraitValue5ToolStripMenuItem.Name = "TraitValue5ToolStripMenuItem"
        Me.TraitValue5ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TraitValue5ToolStripMenuItem.Text = "Trait Value 5"
        '
        'ObsCodeToolStripMenuItem
        '
        Me.ObsCodeToolStripMenuItem.Name = "ObsCodeToolStripMenuItem"
        Me.ObsCodeToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.ObsCodeToolStripMenuItem.Text = "Obs Code"
        '
        'PerformanceGroupToolStripMenuItem
        '
        Me.PerformanceGroupToolStripMenuItem.Name = "PerformanceGroupToolStripMenuItem"
        Me.PerformanceGroupToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.PerformanceGroupToolStripMenuItem.Text = "Performance Group"
        '
        'TreatmentDataToolStripMenuItem
        '
        Me.TreatmentDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Procedure1ToolStripMenuItem, Me.Procedure2ToolStripMenuItem, Me.Procedure3ToolStripMenuItem, Me.Procedure4ToolStripMenuItem, Me.Procedure5ToolStripMenuItem})
        Me.TreatmentDataToolStripMenuItem.Name = "TreatmentDataToolStripMenuItem"
        Me.TreatmentDataToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.TreatmentDataToolStripMenuItem.Text = "Procedures"
        '
        'Procedure1ToolStripMenuItem
        '
        Me.Procedure1ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Treatment1ToolStripMenuItem, Me.TreatmentDate1ToolStripMenuItem, Me.Dose1ToolStripMenuItem, Me.TotalCost1ToolStripMenuItem, Me.BatchNumber1ToolStripMenuItem, Me.Comment1ToolStripMenuItem})
        Me.Procedure1ToolStripMenuItem.Name = "Procedure1ToolStripMenuItem"
        Me.Procedure1ToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.Procedure1ToolStripMenuItem.Text = "Procedure 1"
        '
        'Treatment1ToolStripMenuItem
        '
        Me.Treatment1ToolStripMenuItem.Name = "Treatment1ToolStripMenuItem"
        Me.Treatment1ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Treatment1ToolStripMenuItem.Text = "Treatment 1"
        '
        'TreatmentDate1ToolStripMenuItem
        '
        Me.TreatmentDate1ToolStripMenuItem.Name = "TreatmentDate1ToolStripMenuItem"
        Me.TreatmentDate1ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TreatmentDate1ToolStripMenuItem.Text = "Treatment Date 1"
        '
        'Dose1ToolStripMenuItem
        '
        Me.Dose1ToolStripMenuItem.Name = "Dose1ToolStripMenuItem"
        Me.Dose1ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Dose1ToolStripMenuItem.Text = "Dose 1"
        '
        'TotalCost1ToolStripMenuItem
        '
        Me.TotalCost1ToolStripMenuItem.Name = "TotalCost1ToolStripMenuItem"
        Me.TotalCost1ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TotalCost1ToolStripMenuItem.Text = "Total Cost 1"
        '
        'BatchNumber1ToolStripMenuItem
        '
        Me.BatchNumber1ToolStripMenuItem.Name = "BatchNumber1ToolStripMenuItem"
        Me.BatchNumber1ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.BatchNumber1ToolStripMenuItem.Text = "Batch Number 1"
        '
        'Comment1ToolStripMenuItem
        '
        Me.Comment1ToolStripMenuItem.Name = "Comment1ToolStripMenuItem"
        Me.Comment1ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Comment1ToolStripMenuItem.Text = "Comment 1"
        '
        'Procedure2ToolStripMenuItem
        '
        Me.Procedure2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Treatment2ToolStripMenuItem, Me.TreatmentDate2ToolStripMenuItem, Me.Dose2ToolStripMenuItem, Me.TotalCost2ToolStripMenuItem, Me.BatchNumber2ToolStripMenuItem, Me.Comment2ToolStripMenuItem})
        Me.Procedure2ToolStripMenuItem.Name = "Procedure2ToolStripMenuItem"
        Me.Procedure2ToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.Procedure2ToolStripMenuItem.Text = "Procedure 2"
        '
        'Treatment2ToolStripMenuItem
        '
        Me.Treatment2ToolStripMenuItem.Name = "Treatment2ToolStripMenuItem"
        Me.Treatment2ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Treatment2ToolStripMenuItem.Text = "Treatment 2"
        '
        'TreatmentDate2ToolStripMenuItem
        '
        Me.TreatmentDate2ToolStripMenuItem.Name = "TreatmentDate2ToolStripMenuItem"
        Me.TreatmentDate2ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TreatmentDate2ToolStripMenuItem.Text = "Treatment Date 2"
        '
        'Dose2ToolStripMenuItem
        '
        Me.Dose2ToolStripMenuItem.Name = "Dose2ToolStripMenuItem"
        Me.Dose2ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Dose2ToolStripMenuItem.Text = "Dose 2"
        '
        'TotalCost2ToolStripMenuItem
        '
        Me.TotalCost2ToolStripMenuItem.Name = "TotalCost2ToolStripMenuItem"
        Me.TotalCost2ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TotalCost2ToolStripMenuItem.Text = "Total Cost 2"
        '
        'BatchNumber2ToolStripMenuItem
        '
        Me.BatchNumber2ToolStripMenuItem.Name = "BatchNumber2ToolStripMenuItem"
        Me.BatchNumber2ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.BatchNumber2ToolStripMenuItem.Text = "Batch Number 2"
        '
        'Comment2ToolStripMenuItem
        '
        Me.Comment2ToolStripMenuItem.Name = "Comment2ToolStripMenuItem"
        Me.Comment2ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Comment2ToolStripMenuItem.Text = "Comment 2"
        '
        'Procedure3ToolStripMenuItem
        '
        Me.Procedure3ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Treatment3ToolStripMenuItem, Me.TreatmentDate3ToolStripMenuItem, Me.Dose3ToolStripMenuItem, Me.TotalCost3ToolStripMenuItem, Me.BatchNumber3ToolStripMenuItem, Me.Comment3ToolStripMenuItem})
        Me.Procedure3ToolStripMenuItem.Name = "Procedure3ToolStripMenuItem"
        Me.Procedure3ToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.Procedure3ToolStripMenuItem.Text = "Procedure 3"
        '
        'Treatment3ToolStripMenuItem
        '
        Me.Treatment3ToolStripMenuItem.Name = "Treatment3ToolStripMenuItem"
        Me.Treatment3ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Treatment3ToolStripMenuItem.Text = "Treatment 3"
        '
        'TreatmentDate3ToolStripMenuItem
        '
        Me.TreatmentDate3ToolStripMenuItem.Name = "TreatmentDate3ToolStripMenuItem"
        Me.TreatmentDate3ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TreatmentDate3ToolStripMenuItem.Text = "Treatment Date 3"
        '
        'Dose3ToolStripMenuItem
        '
        Me.Dose3ToolStripMenuItem.Name = "Dose3ToolStripMenuItem"
        Me.Dose3ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Dose3ToolStripMenuItem.Text = "Dose 3"
        '
        'TotalCost3ToolStripMenuItem
        '
        Me.TotalCost3ToolStripMenuItem.Name = "TotalCost3ToolStripMenuItem"
        Me.TotalCost3ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TotalCost3ToolStripMenuItem.Text = "Total Cost 3"
        '
        'BatchNumber3ToolStripMenuItem
        '
        Me.BatchNumber3ToolStripMenuItem.Name = "BatchNumber3ToolStripMenuItem"
        Me.BatchNumber3ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.BatchNumber3ToolStripMenuItem.Text = "Batch Number 3"
        '
        'Comment3ToolStripMenuItem
        '
        Me.Comment3ToolStripMenuItem.Name = "Comment3ToolStripMenuItem"
        Me.Comment3ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Comment3ToolStripMenuItem.Text = "Comment 3"
        '
        'Procedure4ToolStripMenuItem
        '
        Me.Procedure4ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Treatment4ToolStripMenuItem, Me.TreatmentDate4ToolStripMenuItem, Me.Dose4ToolStripMenuItem, Me.TotalCost4ToolStripMenuItem, Me.BatchNumber4ToolStripMenuItem, Me.Comment4ToolStripMenuItem})
        Me.Procedure4ToolStripMenuItem.Name = "Procedure4ToolStripMenuItem"
        Me.Procedure4ToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.Procedure4ToolStripMenuItem.Text = "Procedure 4"
        '
        'Treatment4ToolStripMenuItem
        '
        Me.Treatment4ToolStripMenuItem.Name = "Treatment4ToolStripMenuItem"
        Me.Treatment4ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Treatment4ToolStripMenuItem.Text = "Treatment 4"
        '
        'TreatmentDate4ToolStripMenuItem
        '
        Me.TreatmentDate4ToolStripMenuItem.Name = "TreatmentDate4ToolStripMenuItem"
        Me.TreatmentDate4ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TreatmentDate4ToolStripMenuItem.Text = "Treatment Date 4"
        '
        'Dose4ToolStripMenuItem
        '
        Me.Dose4ToolStripMenuItem.Name = "Dose4ToolStripMenuItem"
        Me.Dose4ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Dose4ToolStripMenuItem.Text = "Dose 4"
        '
        'TotalCost4ToolStripMenuItem
        '
        Me.TotalCost4ToolStripMenuItem.Name = "TotalCost4ToolStripMenuItem"
        Me.TotalCost4ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TotalCost4ToolStripMenuItem.Text = "Total Cost 4"
        '
        'BatchNumber4ToolStripMenuItem
        '
        Me.BatchNumber4ToolStripMenuItem.Name = "BatchNumber4ToolStripMenuItem"
        Me.BatchNumber4ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.BatchNumber4ToolStripMenuItem.Text = "Batch Number 4"
        '
        'Comment4ToolStripMenuItem
        '
        Me.Comment4ToolStripMenuItem.Name = "Comment4ToolStripMenuItem"
        Me.Comment4ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Comment4ToolStripMenuItem.Text = "Comment 4"
        '
        'Procedure5ToolStripMenuItem
        '
        Me.Procedure5ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Treatment5ToolStripMenuItem, Me.TreatmentDate5ToolStripMenuItem, Me.Dose5ToolStripMenuItem, Me.TotalCost5ToolStripMenuItem, Me.BatchNumber5ToolStripMenuItem, Me.Comment5ToolStripMenuItem})
        Me.Procedure5ToolStripMenuItem.Name = "Procedure5ToolStripMenuItem"
        Me.Procedure5ToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.Procedure5ToolStripMenuItem.Text = "Procedure 5"
        '
        'Treatment5ToolStripMenuItem
        '
        Me.Treatment5ToolStripMenuItem.Name = "Treatment5ToolStripMenuItem"
        Me.Treatment5ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Treatment5ToolStripMenuItem.Text = "Treatment 5"
        '
        'TreatmentDate5ToolStripMenuItem
        '
        Me.TreatmentDate5ToolStripMenuItem.Name = "TreatmentDate5ToolStripMenuItem"
        Me.TreatmentDate5ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TreatmentDate5ToolStripMenuItem.Text = "Treatment Date 5"
        '
        'Dose5ToolStripMenuItem
        '
        Me.Dose5ToolStripMenuItem.Name = "Dose5ToolStripMenuItem"
        Me.Dose5ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Dose5ToolStripMenuItem.Text = "Dose 5"
        '
        'TotalCost5ToolStripMenuItem
        '
        Me.TotalCost5ToolStripMenuItem.Name = "TotalCost5ToolStripMenuItem"
        Me.TotalCost5ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.TotalCost5ToolStripMenuItem.Text = "Total Cost 5"
        '
        'BatchNumber5ToolStripMenuItem
        '
        Me.BatchNumber5ToolStripMenuItem.Name = "BatchNumber5ToolStripMenuItem"
        Me.BatchNumber5ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.BatchNumber5ToolStripMenuItem.Text = "Batch Number 5"
        '
        'Comment5ToolStripMenuItem
        '
        Me.Comment5ToolStripMenuItem.Name = "Comment5ToolStripMenuItem"
        Me.Comment5ToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.Comment5ToolStripMenuItem.Text = "Comment 5"
        '
        'WeightsToolStripMenuItem
        '
        Me.WeightsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WeighDateToolStripMenuItem, Me.WeightToolStripMenuItem, Me.ObsCodeToolStripMenuItem1, Me.PerformanceGroupToolStripMenuItem1})
        Me.WeightsToolStripMenuItem.Name = "WeightsToolStripMenuItem"
        Me.WeightsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.WeightsToolStripMenuItem.Text = "Weights"
        '
        'WeighDateToolStripMenuItem
        '
        Me.WeighDateToolStripMenuItem.Name = "WeighDateToolStripMenuItem"
        Me.WeighDateToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.WeighDateToolStripMenuItem.Text = "Weigh Date"
        '
        'WeightToolStripMenuItem
        '
        Me.WeightToolStripMenuItem.Name = "WeightToolStripMenuItem"
        Me.WeightToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.WeightToolStripMenuItem.Text = "Weight"
        '
        'ObsCodeToolStripMenuItem1
        '
        Me.ObsCodeToolStripMenuItem1.Name = "ObsCodeToolStripMenuItem1"
        Me.ObsCodeToolStripMenuItem1.Size = New System.Drawing.Size(178, 22)
        Me.ObsCodeToolStripMenuItem1.Text = "Obs Code"
        '
        'PerformanceGroupToolStripMenuItem1
        '
        Me.PerformanceGroupToolStripMenuItem1.Name = "PerformanceGroupToolStripMenuItem1"
        Me.PerformanceGroupToolStripMenuItem1.Size = New System.Drawing.Size(178, 22)
        Me.PerformanceGroupToolStripMenuItem1.Text = "Performance Group"
        '
        'AnimalSaleDataToolStripMenuItem
        '
        Me.AnimalSaleDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaleDateToolStripMenuItem, Me.BuyerCodeToolStripMenuItem, Me.AmountToolStripMenuItem, Me.AgentContactCodeToolStripMenuItem, Me.TransporterContactCodeToolStripMenuItem, Me.VehicleRegistrationNoToolStripMenuItem, Me.SaleVenueToolStripMenuItem, Me.PaymentRecievedToolStripMenuItem, Me.TransferStatusToolStripMenuItem, Me.HGPFreeToolStripMenuItem, Me.VendorDecNoToolStripMenuItem})
        Me.AnimalSaleDataToolStripMenuItem.Name = "AnimalSaleDataToolStripMenuItem"
        Me.AnimalSaleDataToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AnimalSaleDataToolStripMenuItem.Text = "Animal Sale Data"
        '
        'SaleDateToolStripMenuItem
        '
        Me.SaleDateToolStripMenuItem.Name = "SaleDateToolStripMenuItem"
        Me.SaleDateToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaleDateToolStripMenuItem.Text = "Sale Date"
        '
        'BuyerCodeToolStripMenuItem
        '
        Me.BuyerCodeToolStripMenuItem.Name = "BuyerCodeToolStripMenuItem"
        Me.BuyerCodeToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.BuyerCodeToolStripMenuItem.Text = "Buyer (Contact Code)"
        '
        'AmountToolStripMenuItem
        '
        Me.AmountToolStripMenuItem.Name = "AmountToolStripMenuItem"
        Me.AmountToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.AmountToolStripMenuItem.Text = "Amount $"
        '
        'AgentContactCodeToolStripMenuItem
        '
        Me.AgentContactCodeToolStripMenuItem.Name = "AgentContactCodeToolStripMenuItem"
        Me.AgentContactCodeToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.AgentContactCodeToolStripMenuItem.Text = "Agent (Contact Code)"
        '
        'TransporterContactCodeToolStripMenuItem
        '
        Me.TransporterContactCodeToolStripMenuItem.Name = "TransporterContactCodeToolStripMenuItem"
        Me.TransporterContactCodeToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.TransporterContactCodeToolStripMenuItem.Text = "Transporter (Contact Code)"
        '
        'VehicleRegistrationNoToolStripMenuItem
        '
        Me.VehicleRegistrationNoToolStripMenuItem.Name = "VehicleRegistrationNoToolStripMenuItem"
        Me.VehicleRegistrationNoToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.VehicleRegistrationNoToolStripMenuItem.Text = "Vehicle Registration No"
        '
        'SaleVenueToolStripMenuItem
        '
        Me.SaleVenueToolStripMenuItem.Name = "SaleVenueToolStripMenuItem"
        Me.SaleVenueToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.SaleVenueToolStripMenuItem.Text = "Sale Venue"
        '
        'PaymentRecievedToolStripMenuItem
        '
        Me.PaymentRecievedToolStripMenuItem.Name = "PaymentRecievedToolStripMenuItem"
        Me.PaymentRecievedToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.PaymentRecievedToolStripMenuItem.Text = "Payment Recieved"
        '
        'TransferStatusToolStripMenuItem
        '
        Me.TransferStatusToolStripMenuItem.Name = "TransferStatusToolStripMenuItem"
        Me.TransferStatusToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.TransferStatusToolStripMenuItem.Text = "Transfer Status"
        '
        'HGPFreeToolStripMenuItem
        '
        Me.HGPFreeToolStripMenuItem.Name = "HGPFreeToolStripMenuItem"
        Me.HGPFreeToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.HGPFreeToolStripMenuItem.Text = "HGP Free"
        '
        'VendorDecNoToolStripMenuItem
        '
        Me.VendorDecNoToolStripMenuItem.Name = "VendorDecNoToolStripMenuItem"
        Me.VendorDecNoToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.VendorDecNoToolStripMenuItem.Text = "Vendor Dec No"
        '
        'AnimalPurchaseDataToolStripMenuItem
        '
        Me.AnimalPurchaseDataToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PurchaseDateToolStripMenuItem, Me.PurchToolStripMenuItem, Me.AmountPaidToolStripMenuItem, Me.SexToolStripMenuItem1, Me.BirthdateToolStripMenuItem, Me.WeightAtPurchaseToolStripMenuItem, Me.AgentContactCodeToolStripMenuItem1, Me.TransporterContactCodeToolStripMenuItem1, Me.VehicleRegistrationNoToolStripMenuItem1, Me.VenueToolStripMenuItem, Me.PaymentMadeToolStripMenuItem, Me.TransferStatusToolStripMenuItem1, Me.HGPFreeToolStripMenuItem1, Me.VendorDecNoToolStripMenuItem1, Me.OldAnimalIDToolStripMenuItem})
        Me.AnimalPurchaseDataToolStripMenuItem.Name = "AnimalPurchaseDataToolStripMenuItem"
        Me.AnimalPurchaseDataToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AnimalPurchaseDataToolStripMenuItem.Text = "Animal Purchase Data"
        '
        'PurchaseDateToolStripMenuItem
        '
        Me.PurchaseDateToolStripMenuItem.Name = "PurchaseDateToolStripMenuItem"
        Me.PurchaseDateToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PurchaseDateToolStripMenuItem.Text = "Purchase Date"
        '
        'PurchToolStripMenuItem
        '
        Me.PurchToolStripMenuItem.Name = "PurchToolStripMenuItem"
        Me.PurchToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PurchToolStripMenuItem.Text = "Purchased From (Client Code)"
        '
        'AmountPaidToolStripMenuItem
        '
        Me.AmountPaidToolStripMenuItem.Name = "AmountPaidToolStripMenuItem"
        Me.AmountPaidToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.AmountPaidToolStripMenuItem.Text = "Amount Paid $"
        '
        'SexToolStripMenuItem1
        '
        Me.SexToolStripMenuItem1.Name = "SexToolStripMenuItem1"
        Me.SexToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.SexToolStripMenuItem1.Text = "Sex"
        '
        'BirthdateToolStripMenuItem
        '
        Me.BirthdateToolStripMenuItem.Name = "BirthdateToolStripMenuItem"
        Me.BirthdateToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.BirthdateToolStripMenuItem.Text = "Birthdate"
        '
        'WeightAtPurchaseToolStripMenuItem
        '
        Me.WeightAtPurchaseToolStripMenuItem.Name = "WeightAtPurchaseToolStripMenuItem"
        Me.WeightAtPurchaseToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.WeightAtPurchaseToolStripMenuItem.Text = "Weight at Purchase"
        '
        'AgentContactCodeToolStripMenuItem1
        '
        Me.AgentContactCodeToolStripMenuItem1.Name = "AgentContactCodeToolStripMenuItem1"
        Me.AgentContactCodeToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.AgentContactCodeToolStripMenuItem1.Text = "Agent (Contact Code)"
        '
        'TransporterContactCodeToolStripMenuItem1
        '
        Me.TransporterContactCodeToolStripMenuItem1.Name = "TransporterContactCodeToolStripMenuItem1"
        Me.TransporterContactCodeToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.TransporterContactCodeToolStripMenuItem1.Text = "Transporter (Contact Code)"
        '
        'VehicleRegistrationNoToolStripMenuItem1
        '
        Me.VehicleRegistrationNoToolStripMenuItem1.Name = "VehicleRegistrationNoToolStripMenuItem1"
        Me.VehicleRegistrationNoToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.VehicleRegistrationNoToolStripMenuItem1.Text = "Vehicle Registration No"
        '
        'VenueToolStripMenuItem
        '
        Me.VenueToolStripMenuItem.Name = "VenueToolStripMenuItem"
        Me.VenueToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.VenueToolStripMenuItem.Text = "Venue"
        '
        'PaymentMadeToolStripMenuItem
        '
        Me.PaymentMadeToolStripMenuItem.Name = "PaymentMadeToolStripMenuItem"
        Me.PaymentMadeToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.PaymentMadeToolStripMenuItem.Text = "Payment Made"
        '
        'TransferStatusToolStripMenuItem1
        '
        Me.TransferStatusToolStripMenuItem1.Name = "TransferStatusToolStripMenuItem1"
        Me.TransferStatusToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.TransferStatusToolStripMenuItem1.Text = "Transfer Status"
        '
        'HGPFreeToolStripMenuItem1
        '
        Me.HGPFreeToolStripMenuItem1.Name = "HGPFreeToolStripMenuItem1"
        Me.HGPFreeToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.HGPFreeToolStripMenuItem1.Text = "HGP Free"
        '
        'VendorDecNoToolStripMenuItem1
        '
        Me.VendorDecNoToolStripMenuItem1.Name = "VendorDecNoToolStripMenuItem1"
        Me.VendorDecNoToolStripMenuItem1.Size = New System.Drawing.Size(233, 22)
        Me.VendorDecNoToolStripMenuItem1.Text = "Vendor Dec No"
        '
        'OldAnimalIDToolStripMenuItem
        '
        Me.OldAnimalIDToolStripMenuItem.Name = "OldAnimalIDToolStripMenuItem"
        Me.OldAnimalIDToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.OldAnimalIDToolStripMenuItem.Text = "Old Animal ID"
        '
        'AnimalWorksheetsToolStripMenuItem
        '
        Me.AnimalWorksheetsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WorksheetNameToolStripMenuItem})
        Me.AnimalWorksheetsToolStripMenuItem.Name = "AnimalWorksheetsToolStripMenuItem"
        Me.AnimalWorksheetsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.AnimalWorksheetsToolStripMenuItem.Text = "Animal Worksheet"
        '
        'WorksheetNameToolStripMenuItem
        '
        Me.WorksheetNameToolStripMenuItem.Name = "WorksheetNameToolStripMenuItem"
        Me.WorksheetNameToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.WorksheetNameToolStripMenuItem.Text = "Worksheet Name"
        '
        'PregTestsToolStripMenuItem
        '
        Me.PregTestsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PregTestDateToolStripMenuItem, Me.ResultToolStripMenuItem, Me.WetDryToolStripMenuItem, Me.ConditionScoreToolStripMenuItem, Me.WhoTestedToolStripMenuItem, Me.WeeksPregnentToolStripMenuItem})
        Me.PregTestsToolStripMenuItem.Name = "PregTestsToolStripMenuItem"
        Me.PregTestsToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.PregTestsToolStripMenuItem.Text = "PregTests"
        '
        'PregTestDateToolStripMenuItem
        '
        Me.PregTestDateToolStripMenuItem.Name = "PregTestDateToolStripMenuItem"
        Me.PregTestDateToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.PregTestDateToolStripMenuItem.Text = "PregTest Date"
        '
        'ResultToolStripMenuItem
        '
        Me.ResultToolStripMenuItem.Name = "ResultToolStripMenuItem"
        Me.ResultToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ResultToolStripMenuItem.Text = "Result"
        '
        'WetDryToolStripMenuItem
        '
        Me.WetDryToolStripMenuItem.Name = "WetDryToolStripMenuItem"
        Me.WetDryToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.WetDryToolStripMenuItem.Text = "Wet/Dry"
        '
        'ConditionScoreToolStripMenuItem
        '
        Me.ConditionScoreToolStripMenuItem.Name = "ConditionScoreToolStripMenuItem"
        Me.ConditionScoreToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ConditionScoreToolStripMenuItem.Text = "Condition Score"
        '
        'WhoTestedToolStripMenuItem
        '
        Me.WhoTestedToolStripMenuItem.Name = "WhoTestedToolStripMenuItem"
        Me.WhoTestedToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.WhoTestedToolStripMenuItem.Text = "Who Tested"
        '
        'WeeksPregnentToolStripMenuItem
        '
        Me.WeeksPregnentToolStripMenuItem.Name = "WeeksPregnentToolStripMenuItem"
        Me.WeeksPregnentToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.WeeksPregnentToolStripMenuItem.Text = "Weeks Pregnent"
        '
        'LotNoToolStripMenuItem
        '
        Me.LotNoToolStripMenuItem.Name = "LotNoToolStripMenuItem"
        Me.LotNoToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.LotNoToolStripMenuItem.Text = "Lot No"
        '
        'frmEditTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(838, 633)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(844, 509)
        Me.Name = "frmEditTemplate"
        Me.Text = "Edit Template"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvSampleFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
