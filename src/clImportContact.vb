''' <summary>
''' Holds one client contact as a set of text properties and turns it into a single comma-separated
''' row whose first column is the record type Client. Callers set the properties in any order, then
''' call ReturnSBImportLine, which reads them back through their getters and lays them out in a
''' fixed 64-column order. Unused columns are padded with empty fields through PrintComma. Every
''' property is a plain String with no checks, so whatever text is set goes straight into its
''' column, and an unset property (Nothing) comes out as an empty column because &amp; treats
''' Nothing as an empty string.
''' </summary>
Public Class clImportContact
    Private _ClientCode As String
    Public Property ClientCode() As String
        Get
            Return _ClientCode
        End Get
        Set(ByVal Value As String)
            _ClientCode = Value
        End Set
    End Property
    Private _ClientName As String
    Public Property ClientName() As String
        Get
            Return _ClientName
        End Get
        Set(ByVal Value As String)
            _ClientName = Value
        End Set
    End Property
    Private _TradingName As String
    Public Property TradingName() As String
        Get
            Return _TradingName
        End Get
        Set(ByVal Value As String)
            _TradingName = Value
        End Set
    End Property
    Private _Title As String
    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal Value As String)
            _Title = Value
        End Set
    End Property
    Private _FirstName As String
    Public Property FirstName() As String
        Get
            Return _FirstName
        End Get
        Set(ByVal Value As String)
            _FirstName = Value
        End Set
    End Property
    Private _LastName As String
    Public Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal Value As String)
            _LastName = Value
        End Set
    End Property
    Private _MiddleName As String
    Public Property MiddleName() As String
        Get
            Return _MiddleName
        End Get
        Set(ByVal Value As String)
            _MiddleName = Value
        End Set
    End Property
    Private _AddressLine1 As String
    Public Property AddressLine1() As String
        Get
            Return _AddressLine1
        End Get
        Set(ByVal Value As String)
            _AddressLine1 = Value
        End Set
    End Property
    Private _AddressLine2 As String
    Public Property AddressLine2() As String
        Get
            Return _AddressLine2
        End Get
        Set(ByVal Value As String)
            _AddressLine2 = Value
        End Set
    End Property
    Private _Town As String
    Public Property Town() As String
        Get
            Return _Town
        End Get
        Set(ByVal Value As String)
            _Town = Value
        End Set
    End Property
    Private _State As String
    Public Property State() As String
        Get
            Return _State
        End Get
        Set(ByVal Value As String)
            _State = Value
        End Set
    End Property
    Private _Country As String
    Public Property Country() As String
        Get
            Return _Country
        End Get
        Set(ByVal Value As String)
            _Country = Value
        End Set
    End Property
    Private _PostCode As String
    Public Property PostCode() As String
        Get
            Return _PostCode
        End Get
        Set(ByVal Value As String)
            _PostCode = Value
        End Set
    End Property
    Private _Phone_Home As String
    Public Property Phone_Home() As String
        Get
            Return _Phone_Home
        End Get
        Set(ByVal Value As String)
            _Phone_Home = Value
        End Set
    End Property
    Private _Phone_Business As String
    Public Property Phone_Business() As String
        Get
            Return _Phone_Business
        End Get
        Set(ByVal Value As String)
            _Phone_Business = Value
        End Set
    End Property
    Private _Fax As String
    Public Property Fax() As String
        Get
            Return _Fax
        End Get
        Set(ByVal Value As String)
            _Fax = Value
        End Set
    End Property
    Private _Phone_Mobile As String
    Public Property Phone_Mobile() As String
        Get
            Return _Phone_Mobile
        End Get
        Set(ByVal Value As String)
            _Phone_Mobile = Value
        End Set
    End Property
    Private _Salutation As String
    Public Property Salutation() As String
        Get
            Return _Salutation
        End Get
        Set(ByVal Value As String)
            _Salutation = Value
        End Set
    End Property
    Private _ClientTypeCode1 As String
    Public Property ClientTypeCode1() As String
        Get
            Return _ClientTypeCode1
        End Get
        Set(ByVal Value As String)
            _ClientTypeCode1 = Value
        End Set
    End Property
    Private _ClientTypeCode2 As String
    Public Property ClientTypeCode2() As String
        Get
            Return _ClientTypeCode2
        End Get
        Set(ByVal Value As String)
            _ClientTypeCode2 = Value
        End Set
    End Property
    Private _SocietyMembershipNo As String
    Public Property SocietyMembershipNo() As String
        Get
            Return _SocietyMembershipNo
        End Get
        Set(ByVal Value As String)
            _SocietyMembershipNo = Value
        End Set
    End Property
    Private _Comment As String
    Public Property Comment() As String
        Get
            Return _Comment
        End Get
        Set(ByVal Value As String)
            _Comment = Value
        End Set
    End Property
    Private _AccreditationNumber As String
    Public Property AccreditationNumber() As String
        Get
            Return _AccreditationNumber
        End Get
        Set(ByVal Value As String)
            _AccreditationNumber = Value
        End Set
    End Property
    Private _VendorTagNumber As String
    Public Property VendorTagNumber() As String
        Get
            Return _VendorTagNumber
        End Get
        Set(ByVal Value As String)
            _VendorTagNumber = Value
        End Set
    End Property
    Private _QACompliant As String
    Public Property QACompliant() As String
        Get
            Return _QACompliant
        End Get
        Set(ByVal Value As String)
            _QACompliant = Value
        End Set
    End Property
    Private _QASystem As String
    Public Property QASystem() As String
        Get
            Return _QASystem
        End Get
        Set(ByVal Value As String)
            _QASystem = Value
        End Set
    End Property
    Private _PartnersName As String
    Public Property PartnersName() As String
        Get
            Return _PartnersName
        End Get
        Set(ByVal Value As String)
            _PartnersName = Value
        End Set
    End Property
    Private _Email As String
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal Value As String)
            _Email = Value
        End Set
    End Property
    Private _ContactType2 As String
    Public Property ContactType2() As String
        Get
            Return _ContactType2
        End Get
        Set(ByVal Value As String)
            _ContactType2 = Value
        End Set
    End Property
    Private _ContactType3 As String
    Public Property ContactType3() As String
        Get
            Return _ContactType3
        End Get
        Set(ByVal Value As String)
            _ContactType3 = Value
        End Set
    End Property
    Private _ContactType4 As String
    Public Property ContactType4() As String
        Get
            Return _ContactType4
        End Get
        Set(ByVal Value As String)
            _ContactType4 = Value
        End Set
    End Property
    Private _ContactType5 As String
    Public Property ContactType5() As String
        Get
            Return _ContactType5
        End Get
        Set(ByVal Value As String)
            _ContactType5 = Value
        End Set
    End Property
    Private _Directions As String
    Public Property Directions() As String
        Get
            Return _Directions
        End Get
        Set(ByVal Value As String)
            _Directions = Value
        End Set
    End Property
    Private _PropertyName As String
    Public Property PropertyName() As String
        Get
            Return _PropertyName
        End Get
        Set(ByVal Value As String)
            _PropertyName = Value
        End Set
    End Property
    ''' <summary>
    ''' The Boolean literal False is converted to the text "False" when it is stored, so a contact
    ''' whose Inactive was never set still writes False in its column rather than an empty field.
    ''' </summary>
    Private _Inactive As String = False
    Public Property Inactive() As String
        Get
            Return _Inactive
        End Get
        Set(ByVal Value As String)
            _Inactive = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds the row by appending each value followed by a comma, so every field ends with its own
    ''' delimiter. The one exception is the last column, AddressLine2, which has no trailing comma.
    ''' Counting the commas gives 63 and therefore 64 columns: 1 for "Client," plus 4 padding, 15
    ''' from ClientCode to ClientTypeCode2, 1 padding, 9 from SocietyMembershipNo to Email, 7
    ''' padding, 4 contact types, 5 padding, Directions, 1 padding, PropertyName, 1 padding, 5 from
    ''' Title to Inactive, and 8 padding.
    ''' </summary>
    Public Function ReturnSBImportLine() As String
        Dim txt As String
        ' The record type is the first column, and the four empty columns after it put ClientCode
        ' in column 6.
        txt = "Client,"
        txt &= PrintComma(4)
        ' Values are written exactly as held, with no quoting or escaping. A comma inside a value
        ' would therefore split it across two columns and shift every later field one place to the
        ' right.
        txt &= ClientCode & ","
        txt &= ClientName & ","
        txt &= TradingName & ","
        txt &= AddressLine1 & ","
        txt &= Town & ","
        txt &= State & ","
        txt &= PostCode & ","
        txt &= AddressLine1 & ","
        txt &= Phone_Home & ","
        txt &= Phone_Business & ","
        txt &= Fax & ","
        txt &= Phone_Mobile & ","
        txt &= Salutation & ","
        txt &= ClientTypeCode1 & ","
        txt &= ClientTypeCode2 & ","
        ' This adds one empty column (21) after ClientTypeCode2, so SocietyMembershipNo lands in
        ' column 22.
        txt &= PrintComma(1)
        txt &= SocietyMembershipNo & ","
        txt &= Comment & ","
        txt &= Country & ","
        txt &= AccreditationNumber & ","
        txt &= VendorTagNumber & ","
        txt &= QACompliant & ","
        txt &= QASystem & ","
        txt &= PartnersName & ","
        txt &= Email & ","
        ' Seven empty columns (31 to 37) sit between Email and ContactType2, which therefore lands
        ' in column 38.
        txt &= PrintComma(7)
        txt &= ContactType2 & ","
        txt &= ContactType3 & ","
        txt &= ContactType4 & ","
        txt &= ContactType5 & ","
        ' Five empty columns (42 to 46) follow ContactType5, which places Directions in column 47.
        txt &= PrintComma(5)
        txt &= Directions & ","
        ' A single gap column separates Directions (47) from PropertyName (49), and another single
        ' gap then puts Title in column 51.
        txt &= PrintComma(1)
        txt &= PropertyName & ","
        txt &= PrintComma(1)
        txt &= Title & ","
        txt &= FirstName & ","
        txt &= LastName & ","
        txt &= MiddleName & ","
        ' Inactive is already a String, so ToString returns the same text. Unless a caller changes
        ' it, this writes the "False" set by the field initializer into column 55.
        txt &= Inactive.ToString & ","
        ' Eight empty columns (56 to 63) come before AddressLine2, which closes the row in column
        ' 64 with no comma after it.
        txt &= PrintComma(8)
        txt &= AddressLine2
        Return txt
    End Function

    ''' <summary>
    ''' Returns howmany commas, one per loop pass. After a field that already ends in its own comma,
    ''' each extra comma adds one empty column, so PrintComma(4) inserts four blank columns. Zero or
    ''' a negative count skips the loop and returns an empty string.
    ''' </summary>
    Private Function PrintComma(ByVal howmany As Integer) As String
        Dim txt As String = ""
        Dim pointer As Integer = 0
        For pointer = 1 To howmany
            txt &= ","
        Next
        Return txt
    End Function
End Class
