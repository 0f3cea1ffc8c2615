' Maps one row of the wizard's grid data, passed as a DataRowView, onto typed import objects, with
' one mapper for each record kind: animals, purchases, sales, animal notes, contacts, contact
' notes, movements, treatments and traits. Each mapper looks up fixed column headers by name,
' usually converts each cell with CStr, writes into the caller's object and returns that same
' instance. Every mapper runs under On Error Resume Next, so a missing column or an unconvertible
' cell skips only that one assignment. The numbered treatment and trait mappers each take one slot
' from a row that holds several, and they can borrow the slot-1 date.
Partial Public Class frmImportWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the animal columns of DR into c and returns the same object. Headers must match
    ''' exactly, including spellings such as "Concieved by AI". If a lookup fails, the property is
    ''' left unchanged and no error is raised.
    ''' </summary>
    Private Function populateAnimalsClass(ByRef c As clImportAnimal, ByRef DR As DataRowView) As clImportAnimal
        ' A failing statement is skipped and the next one runs. CStr raises on a DBNull cell, so a
        ' blank database cell keeps whatever c already held rather than becoming an empty string.
        On Error Resume Next
        c.AnimalTag = CStr(DR("Animal Tag"))
        c.Sex = CStr(DR("Sex"))
        c.DOB = CStr(DR("DOB"))
        c.AlternativeID = CStr(DR("Alternative ID"))
        c.BirthYear = CStr(DR("Birth Year"))
        c.BloodtypingNumber = CStr(DR("Bloodtyping Number"))
        c.BreedCode = CStr(DR("Breed Code"))
        c.Classification = CStr(DR("Classification"))
        c.Colour = CStr(DR("Colour"))
        c.ConcievedbyAI = CStr(DR("Concieved by AI"))
        c.DamTag = CStr(DR("Dam Tag"))
        c.ElectID = CStr(DR("Elect ID (EID)"))
        ' The right-eye column goes to EyePigment and the left-eye column to LEyePigment, so the
        ' unprefixed property holds the right eye.
        c.EyePigment = CStr(DR("Eye Pigment (Right)"))
        c.LEyePigment = CStr(DR("Eye Pigment (Left)"))
        c.Fate = CStr(DR("Fate"))
        c.FateDate = CStr(DR("Fate Date"))
        c.Grade = CStr(DR("Grade"))
        c.GroupCode1 = CStr(DR("Group Code 1"))
        c.GroupCode2 = CStr(DR("Group Code 2"))
        c.HornStatus = CStr(DR("Horn Status"))
        c.ImplantedbyET = CStr(DR("Implanted by ET"))
        c.LeftEarTattoo = CStr(DR("Left Ear Tattoo"))
        c.NationalID = CStr(DR("National ID (NLIS)"))
        c.Note = CStr(DR("Note"))
        c.Prefix = CStr(DR("Prefix"))
        c.RightEarTattoo = CStr(DR("Right Ear Tattoo"))
        c.SireTag = CStr(DR("Sire Tag"))
        c.SocietyID = CStr(DR("Society ID"))
        c.Suffix = CStr(DR("Suffix"))
        c.TailTag = CStr(DR("Tail Tag"))
        c.Mob = CStr(DR("Mob"))
        c.Spare4 = CStr(DR("Spare 4"))
        c.Spare5 = CStr(DR("Spare 5"))
        c.DefaultID = CStr(DR("DefaultID"))
        c.RegoStatus = CStr(DR("Rego Status"))
        c.RegoDate = CStr(DR("Rego Date"))
        c.Owner = CStr(DR("Owner"))
        c.Breeder = CStr(DR("Breeder"))
        c.GroupCode3 = CStr(DR("Group Code 3"))
        c.GroupCode4 = CStr(DR("Group Code 4"))
        c.ByIVF = CStr(DR("By IVF"))
        c.ImplantDate = CStr(DR("Implant Date"))
        c.LotNo = CStr(DR("Lot No"))
        Return c
    End Function

    ''' <summary>
    ''' Maps one purchase row into c and returns it, with the same skip-on-error behaviour as the
    ''' animal mapper.
    ''' </summary>
    Private Function populateAnimalPurchaseClass(ByRef c As clImportAnimalPurchases, ByRef DR As DataRowView) As clImportAnimalPurchases
        On Error Resume Next
        c.AnimalTag = CStr(DR("Animal Tag"))
        c.EID = CStr(DR("Elect ID (EID)"))
        c.DatePurchased = CStr(DR("Purchase Date"))
        c.PurchasedFrom = CStr(DR("Purchased From (Client Code)"))
        c.AmountPaid = CStr(DR("Amount Paid $"))
        c.Sex = CStr(DR("Sex"))
        c.Birthdate = CStr(DR("Birthdate"))
        ' This is the only field here assigned without CStr. The cell's Object value goes straight
        ' to the property, so its conversion follows the property's declared type, and the line is
        ' skipped if that conversion fails.
        c.WeightAtPurchase = DR("Weight at Purchase")
        c.Agent = CStr(DR("Agent (Contact Code)"))
        c.Transporter = CStr(DR("Transporter (Contact Code)"))
        c.VehicleRegNo = CStr(DR("Vehicle Registration No"))
        c.Venue = CStr(DR("Venue"))
        c.PaymentMade = CStr(DR("Payment Made"))
        c.TransferStatus = CStr(DR("Transfer Status"))
        c.HGPFree = CStr(DR("HGP Free"))
        c.VendorDec = CStr(DR("Vendor Dec No"))
        c.OldID = CStr(DR("Old Animal ID"))
        Return c
    End Function

    ''' <summary>
    ''' Maps one sale row. The venue comes from "Sale Venue", whereas the purchase mapper reads
    ''' "Venue". PaymentRecieved reads the "Payment Made" header, the same one the purchase mapper
    ''' uses.
    ''' </summary>
    Private Function populateAnimalSalesClass(ByRef c As clImportAnimalSales, ByRef DR As DataRowView) As clImportAnimalSales
        On Error Resume Next
        c.AnimalTag = CStr(DR("Animal Tag"))
        c.EID = CStr(DR("Elect ID (EID)"))
        c.DateSold = CStr(DR("Sale Date"))
        c.Buyer = CStr(DR("Buyer (Contact Code)"))
        c.AmountSoldFor = CStr(DR("Amount $"))
        c.Agent = CStr(DR("Agent (Contact Code)"))
        c.Transporter = CStr(DR("Transporter (Contact Code)"))
        c.VehicleRegNo = CStr(DR("Vehicle Registration No"))
        c.Venue = CStr(DR("Sale Venue"))
        c.PaymentRecieved = CStr(DR("Payment Made"))
        c.TransferStatus = CStr(DR("Transfer Status"))
        c.HGPFree = CStr(DR("HGP Free"))
        c.VendorDec = CStr(DR("Vendor Dec No"))
        Return c
    End Function

    ''' <summary>
    ''' Animal notes carry tag, EID, text and date, all kept as strings with no date parsing at this
    ''' stage.
    ''' </summary>
    Private Function populateAnimalNotesClass(ByRef c As clImportAnimalDiary, ByRef DR As DataRowView) As clImportAnimalDiary
        On Error Resume Next
        c.AnimalTag = CStr(DR("Animal Tag"))
        c.EID = CStr(DR("Elect ID (EID)"))
        c.Note = CStr(DR("Animal Note"))
        c.DateofNote = CStr(DR("Date of Note"))
        Return c
    End Function

    ''' <summary>
    ''' Maps one contact row. Address lines and the active flag are handled differently from the
    ''' plain CStr copies around them.
    ''' </summary>
    Private Function populateContactsClass(ByRef c As clImportContact, ByRef DR As DataRowView) As clImportContact
        On Error Resume Next
        c.ClientCode = CStr(DR("Client Code"))
        c.ClientName = CStr(DR("Client Name"))
        c.TradingName = CStr(DR("Trading Name"))
        c.Title = CStr(DR("Title"))
        c.FirstName = CStr(DR("First Name"))
        c.LastName = CStr(DR("Last Name"))
        c.MiddleName = CStr(DR("Middle Name(s)"))
        ' IsNothing tests for Nothing, not DBNull, so an empty database cell passes this check.
        ' Its CStr then raises, and On Error Resume Next skips the line, leaving AddressLine1 as
        ' it was.
        If Not IsNothing(DR("Address Line 1")) Then c.AddressLine1 = CStr(DR("Address Line 1"))
        ' This appends the cell to the current AddressLine2 text instead of assigning it, so the
        ' result is the previous value followed by the cell text.
        If Not IsNothing(DR("Address Line 2")) Then c.AddressLine2 += DR("Address Line 2")
        c.Town = CStr(DR("Town"))
        c.State = CStr(DR("State"))
        c.Country = CStr(DR("Country"))
        c.PostCode = CStr(DR("Post Code"))
        c.Phone_Home = CStr(DR("Phone (Home)"))
        c.Phone_Business = CStr(DR("Phone (Business)"))
        c.Fax = CStr(DR("Fax"))
        c.Phone_Mobile = CStr(DR("Phone (Mobile)"))
        c.Salutation = CStr(DR("Salutation"))
        c.ClientTypeCode1 = CStr(DR("Client Type Code 1"))
        c.ClientTypeCode2 = CStr(DR("Client Type Code 2"))
        c.SocietyMembershipNo = CStr(DR("Society Membership No"))
        c.Comment = CStr(DR("Comment"))
        c.AccreditationNumber = CStr(DR("Accreditation Number"))
        c.VendorTagNumber = CStr(DR("Vendor Tag Number"))
        c.QACompliant = CStr(DR("QA Compliant"))
        c.QASystem = CStr(DR("QA System"))
        c.PartnersName = CStr(DR("Partner's Name"))
        c.Email = CStr(DR("Email"))
        c.ContactType2 = CStr(DR("Contact Type 2"))
        c.ContactType3 = CStr(DR("Contact Type 3"))
        c.ContactType4 = CStr(DR("Contact Type 4"))
        c.ContactType5 = CStr(DR("Contact Type 5"))
        c.Directions = CStr(DR("Directions"))
        c.PropertyName = CStr(DR("Property Name"))
        ' The sheet holds an active flag, but the class stores its opposite as text. A cell of
        ' "True" gives Inactive "False", "False" gives "True", and "0" converts to False and so
        ' gives "True". A DBNull cell turns into an empty string through ToString, CBool raises on
        ' it, and Inactive is left unchanged.
        c.Inactive = (Not CBool(DR("Contact Active").ToString)).ToString
        Return c
    End Function

    ''' <summary>
    ''' Contact notes are keyed by client code rather than by animal tag or EID.
    ''' </summary>
    Private Function populateContactNotesClass(ByRef c As clImportContactDiary, ByRef DR As DataRowView) As clImportContactDiary
        On Error Resume Next
        c.ClientCode = CStr(DR("Client Code"))
        c.Note = CStr(DR("Contact Note"))
        c.DateofNote = CStr(DR("Date of Note"))
        Return c
    End Function

    ''' <summary>
    ''' One movement per row, holding date and destination as strings.
    ''' </summary>
    Private Function populateAnimalMovementsClass(ByRef c As clImportMovements, ByRef DR As DataRowView) As clImportMovements
        On Error Resume Next
        c.AnimalTag = CStr(DR("Animal Tag"))
        c.EID = CStr(DR("Elect ID (EID)"))
        c.MovementDate = CStr(DR("Movement Date"))
        c.MovedToLocation = CStr(DR("Moved To Location"))
        Return c
    End Function

    ''' <summary>
    ''' The first treatment slot always uses its own "Treatment Date 1", which slots 2 to 5 may
    ''' borrow.
    ''' </summary>
    Private Function populateAnimalProceduresClass1(ByRef c As clImportProcedures, ByRef DR As DataRowView) As clImportProcedures
        On Error Resume Next
        c.AnimalTag = CStr(DR("Animal Tag"))
        c.EID = CStr(DR("Elect ID (EID)"))
        c.TreatmentDate = CStr(DR("Treatment Date 1"))
        c.Treatment = CStr(DR("Treatment 1"))
        c.Dose = CStr(DR("Dose 1"))
        c.TotalCost = CStr(DR("Total Cost 1"))
        c.BatchNumber = CStr(DR("Batch Number 1"))
        c.Comment = CStr(DR("Comment 1"))
        Return c
    End Function

    ''' <summary>
    ''' Treatment slot 2 always takes treatment, dose, cost, batch and comment from the "2" columns.
    ''' Only the date depends on the checkbox.
    ''' </summary>
    Private Function populateAnimalProceduresClass2(ByRef c As clImportProcedures, ByRef DR As DataRowView) As clImportProcedures
        On Error Resume Next
        ' The choice comes from the form's cbUseTreatment1Dets at call time, not from a parameter.
        ' When it is ticked, one date in column 1 covers every treatment in the row.
        If cbUseTreatment1Dets.Checked Then
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TreatmentDate = CStr(DR("Treatment Date 1"))
            c.Treatment = CStr(DR("Treatment 2"))
            c.Dose = CStr(DR("Dose 2"))
            c.TotalCost = CStr(DR("Total Cost 2"))
            c.BatchNumber = CStr(DR("Batch Number 2"))
            c.Comment = CStr(DR("Comment 2"))
        Else
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TreatmentDate = CStr(DR("Treatment Date 2"))
            c.Treatment = CStr(DR("Treatment 2"))
            c.Dose = CStr(DR("Dose 2"))
            c.TotalCost = CStr(DR("Total Cost 2"))
            c.BatchNumber = CStr(DR("Batch Number 2"))
            c.Comment = CStr(DR("Comment 2"))
        End If
        Return c
    End Function

    ''' <summary>
    ''' Slot 3 follows the same date rule. With the box ticked, TreatmentDate comes from "Treatment
    ''' Date 1" while Treatment comes from "Treatment 3". Unticked, it reads "Treatment Date 3".
    ''' </summary>
    Private Function populateAnimalProceduresClass3(ByRef c As clImportProcedures, ByRef DR As DataRowView) As clImportProcedures
        On Error Resume Next
        If cbUseTreatment1Dets.Checked Then
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TreatmentDate = CStr(DR("Treatment Date 1"))
            c.Treatment = CStr(DR("Treatment 3"))
            c.Dose = CStr(DR("Dose 3"))
            c.TotalCost = CStr(DR("Total Cost 3"))
            c.BatchNumber = CStr(DR("Batch Number 3"))
            c.Comment = CStr(DR("Comment 3"))
        Else
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TreatmentDate = CStr(DR("Treatment Date 3"))
            c.Treatment = CStr(DR("Treatment 3"))
            c.Dose = CStr(DR("Dose 3"))
            c.TotalCost = CStr(DR("Total Cost 3"))
            c.BatchNumber = CStr(DR("Batch Number 3"))
            c.Comment = CStr(DR("Comment 3"))
        End If
        Return c
    End Function

    ''' <summary>
    ''' Slot 4 follows the same pattern, reading the "4" columns and borrowing "Treatment Date 1"
    ''' only when the checkbox is ticked.
    ''' </summary>
    Private Function populateAnimalProceduresClass4(ByRef c As clImportProcedures, ByRef DR As DataRowView) As clImportProcedures
        On Error Resume Next
        If cbUseTreatment1Dets.Checked Then
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TreatmentDate = CStr(DR("Treatment Date 1"))
            c.Treatment = CStr(DR("Treatment 4"))
            c.Dose = CStr(DR("Dose 4"))
            c.TotalCost = CStr(DR("Total Cost 4"))
            c.BatchNumber = CStr(DR("Batch Number 4"))
            c.Comment = CStr(DR("Comment 4"))
        Else
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TreatmentDate = CStr(DR("Treatment Date 4"))
            c.Treatment = CStr(DR("Treatment 4"))
            c.Dose = CStr(DR("Dose 4"))
            c.TotalCost = CStr(DR("Total Cost 4"))
            c.BatchNumber = CStr(DR("Batch Number 4"))
            c.Comment = CStr(DR("Comment 4"))
        End If
        Return c
    End Function

    ''' <summary>
    ''' Slot 5 follows the same pattern, reading the "5" columns and borrowing "Treatment Date 1"
    ''' only when the checkbox is ticked.
    ''' </summary>
    Private Function populateAnimalProceduresClass5(ByRef c As clImportProcedures, ByRef DR As DataRowView) As clImportProcedures
        On Error Resume Next
        If cbUseTreatment1Dets.Checked Then
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TreatmentDate = CStr(DR("Treatment Date 1"))
            c.Treatment = CStr(DR("Treatment 5"))
            c.Dose = CStr(DR("Dose 5"))
            c.TotalCost = CStr(DR("Total Cost 5"))
            c.BatchNumber = CStr(DR("Batch Number 5"))
            c.Comment = CStr(DR("Comment 5"))
        Else
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TreatmentDate = CStr(DR("Treatment Date 5"))
            c.Treatment = CStr(DR("Treatment 5"))
            c.Dose = CStr(DR("Dose 5"))
            c.TotalCost = CStr(DR("Total Cost 5"))
            c.BatchNumber = CStr(DR("Batch Number 5"))
            c.Comment = CStr(DR("Comment 5"))
        End If
        Return c
    End Function

    ''' <summary>
    ''' The first trait slot reads its own date, code and value from the "1" columns.
    ''' </summary>
    Private Function populateAnimalTraits1Class(ByRef c As clImportTraits, ByRef DR As DataRowView) As clImportTraits
        On Error Resume Next
        c.AnimalTag = CStr(DR("Animal Tag"))
        c.EID = CStr(DR("Elect ID (EID)"))
        c.TraitDate = CStr(DR("Trait Date 1"))
        c.TraitCode = CStr(DR("Trait Code 1"))
        c.TraitValue = CStr(DR("Trait Value 1"))
        ' Obs Code, Performance Group and Society ID have no slot number, so every trait taken
        ' from one row shares them.
        c.ObsCode = CStr(DR("Obs Code"))
        c.PerformanceGroup = CStr(DR("Performance Group"))
        c.SocietyID = CStr(DR("Society ID"))
        Return c
    End Function

    ''' <summary>
    ''' The second trait slot lets the caller choose the date through UseTraitDate1 instead of
    ''' reading a form control. With True, TraitDate comes from "Trait Date 1" and code and value
    ''' still come from slot 2. With False, all three come from the "2" columns.
    ''' </summary>
    Private Function populateAnimalTraits2Class(ByRef c As clImportTraits, ByRef DR As DataRowView, ByVal UseTraitDate1 As Boolean) As clImportTraits
        On Error Resume Next
        If UseTraitDate1 = True Then
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TraitDate = CStr(DR("Trait Date 1"))
            c.TraitCode = CStr(DR("Trait Code 2"))
            c.TraitValue = CStr(DR("Trait Value 2"))
            c.ObsCode = CStr(DR("Obs Code"))
            c.PerformanceGroup = CStr(DR("Performance Group"))
            c.SocietyID = CStr(DR("Society ID"))
        Else
            c.AnimalTag = CStr(DR("Animal Tag"))
            c.EID = CStr(DR("Elect ID (EID)"))
            c.TraitDate = CStr(DR("Trait Date 2"))
            c.TraitCode = CStr(DR("Trait Code 2"))
            c.TraitValue = CStr(DR("Trait Value 2"))
            c.ObsCode = CStr(DR("Obs Code"))
            c.PerformanceGroup = CStr(DR("Performance Group"))
            c.SocietyID = CStr(DR("Society ID"))
        End If
        Return c
    End Function

End Class
