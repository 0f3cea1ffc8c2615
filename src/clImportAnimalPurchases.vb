''' <summary>
''' Holds one animal purchase as text and renders it as a comma-separated line starting with
''' AnimalPurchase. Callers set the properties and then call ReturnSBImportLine. It places each
''' value at a fixed column, reformats the purchase and birth dates through setDate, and fills
''' unused columns with PrintComma. Only WeightAtPurchase is exposed as Object; the rest are plain
''' String pass-throughs.
''' </summary>
Public Class clImportAnimalPurchases
    Private _AnimalTag As String
    Private _EID As String
    Private _DatePurchased As String
    Private _PurchasedFrom As String
    Private _AmountPaid As String
    Private _Sex As String
    Private _Birthdate As String
    Private _WeightAtPurchase As String
    Private _Agent As String
    Private _Transporter As String
    Private _VehicleRegNo As String
    Private _Venue As String
    Private _PaymentMade As String
    Private _TransferStatus As String
    Private _HGPFree As String
    Private _VendorDec As String
    Private _OldId As String
    Property AnimalTag() As String
        Set(ByVal value As String)
            _AnimalTag = value
        End Set
        Get
            Return _AnimalTag
        End Get
    End Property
    Property EID() As String
        Set(ByVal value As String)
            _EID = value
        End Set
        Get
            Return _EID
        End Get
    End Property
    Property DatePurchased() As String
        Set(ByVal value As String)
            _DatePurchased = value
        End Set
        Get
            Return _DatePurchased
        End Get
    End Property
    Property PurchasedFrom() As String
        Set(ByVal value As String)
            _PurchasedFrom = value
        End Set
        Get
            Return _PurchasedFrom
        End Get
    End Property
    Property AmountPaid() As String
        Set(ByVal value As String)
            _AmountPaid = value
        End Set
        Get
            Return _AmountPaid
        End Get
    End Property
    Property Sex() As String
        Set(ByVal value As String)
            _Sex = value
        End Set
        Get
            Return _Sex
        End Get
    End Property
    Property Birthdate() As String
        Set(ByVal value As String)
            _Birthdate = value
        End Set
        Get
            Return _Birthdate
        End Get
    End Property
    ''' <summary>
    ''' Typed Object on the outside but backed by a String field, so whatever is assigned is
    ''' converted to text when stored, and Get returns that String or Nothing.
    ''' </summary>
    Property WeightAtPurchase() As Object
        Set(ByVal value As Object)
            _WeightAtPurchase = value
        End Set
        Get
            Return _WeightAtPurchase
        End Get
    End Property
    Property Agent() As String
        Set(ByVal value As String)
            _Agent = value
        End Set
        Get
            Return _Agent
        End Get
    End Property
    Property Transporter() As String
        Set(ByVal value As String)
            _Transporter = value
        End Set
        Get
            Return _Transporter
        End Get
    End Property
    Property VehicleRegNo() As String
        Set(ByVal value As String)
            _VehicleRegNo = value
        End Set
        Get
            Return _VehicleRegNo
        End Get
    End Property
    Property Venue() As String
        Set(ByVal value As String)
            _Venue = value
        End Set
        Get
            Return _Venue
        End Get
    End Property
    Property PaymentMade() As String
        Set(ByVal value As String)
            _PaymentMade = value
        End Set
        Get
            Return _PaymentMade
        End Get
    End Property
    Property TransferStatus() As String
        Set(ByVal value As String)
            _TransferStatus = value
        End Set
        Get
            Return _TransferStatus
        End Get
    End Property
    Property HGPFree() As String
        Set(ByVal value As String)
            _HGPFree = value
        End Set
        Get
            Return _HGPFree
        End Get
    End Property
    Property VendorDec() As String
        Set(ByVal value As String)
            _VendorDec = value
        End Set
        Get
            Return _VendorDec
        End Get
    End Property
    Property OldID() As String
        Set(ByVal value As String)
            _OldId = value
        End Set
        Get
            Return _OldId
        End Get
    End Property
    ''' <summary>
    ''' Columns counted from zero are: AnimalPurchase, then three empties, EID at 4, AnimalTag 5,
    ''' DatePurchased 6, PurchasedFrom 7, AmountPaid 8, Sex 9, an empty column at 10, Birthdate 11,
    ''' WeightAtPurchase 12, and an empty column at 13. Agent through OldID then fill 14 to 22.
    ''' OldID closes the line with no trailing comma, giving 23 columns in all.
    ''' </summary>
    Function ReturnSBImportLine() As String
        Dim SBLine As String = "AnimalPurchase" & ","
        SBLine &= PrintComma(3)
        SBLine &= EID & ","
        SBLine &= AnimalTag & ","
        ' An unset or unparseable purchase date gives an empty column, because setDate catches the
        ' error.
        SBLine &= setDate(DatePurchased) & ","
        SBLine &= PurchasedFrom & ","
        SBLine &= AmountPaid & ","
        SBLine &= Sex & ","
        SBLine &= PrintComma(1)
        SBLine &= setDate(Birthdate) & ","
        ' Uses + on an Object rather than &. Because the getter hands back the String field, this
        ' joins text, so a stored weight of 412 is written as the text 412 followed by a comma,
        ' not added as a number.
        SBLine += (WeightAtPurchase + ",")
        SBLine &= PrintComma(1)
        SBLine &= Agent & ","
        SBLine &= Transporter & ","
        SBLine &= VehicleRegNo & ","
        SBLine &= Venue & ","
        SBLine &= PaymentMade & ","
        SBLine &= TransferStatus & ","
        SBLine &= HGPFree & ","
        SBLine &= VendorDec & ","
        SBLine &= OldID
        Return SBLine
    End Function
    ''' <summary>
    ''' Returns howmany commas, each adding an empty column after a value's own comma. Zero or less
    ''' gives an empty string.
    ''' </summary>
    Private Function PrintComma(ByVal howmany As Integer) As String
        Dim strComma As String = ""
        Dim y As Integer = 0
        For y = 1 To howmany
            strComma &= ","
        Next
        Return strComma
    End Function

    ''' <summary>
    ''' Works as in the other record classes: empty, Nothing or unparseable input returns an empty
    ''' string, otherwise the result is the current culture's short date.
    ''' </summary>
    Private Function setDate(ByVal indate) As String
        Dim retDate As String = ""
        Try
            If indate.Length > 0 Then
                retDate = CDate(indate).ToShortDateString
            End If
        Catch ex As Exception

        End Try
        Return retDate
    End Function
End Class
