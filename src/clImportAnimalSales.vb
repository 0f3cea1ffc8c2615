''' <summary>
''' Holds one animal sale as text and renders it as a comma-separated line starting with AnimalSale.
''' Callers set the String properties and then call ReturnSBImportLine. It places them at fixed
''' columns, formats the sale date through setDate and pads the gaps with PrintComma.
''' </summary>
Public Class clImportAnimalSales
    Private _AnimalTag As String
    Private _EID As String
    Private _DateSold As String
    Private _Buyer As String
    Private _AmountSoldFor As String
    Private _Agent As String
    Private _Transporter As String
    Private _VehicleRegNo As String
    Private _Venue As String
    Private _PaymentRecieved As String
    Private _TransferStatus As String
    Private _HGPFree As String
    Private _VendorDec As String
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
    Property DateSold() As String
        Set(ByVal value As String)
            _DateSold = value
        End Set
        Get
            Return _DateSold
        End Get
    End Property
    Property Buyer() As String
        Set(ByVal value As String)
            _Buyer = value
        End Set
        Get
            Return _Buyer
        End Get
    End Property
    Property AmountSoldFor() As String
        Set(ByVal value As String)
            _AmountSoldFor = value
        End Set
        Get
            Return _AmountSoldFor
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
    Property PaymentRecieved() As String
        Set(ByVal value As String)
            _PaymentRecieved = value
        End Set
        Get
            Return _PaymentRecieved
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
    ''' <summary>
    ''' Columns counted from zero are: AnimalSale, empties at 1 to 3, EID 4, AnimalTag 5, DateSold
    ''' 6, an empty column at 7, Buyer 8 and AmountSoldFor 9. Eight empties follow at 10 to 17, then
    ''' Agent at 18 through VendorDec at 25.
    ''' </summary>
    Function ReturnSBImportLine() As String
        Dim SBLine As String = "AnimalSale" & ","
        SBLine &= PrintComma(3)
        SBLine &= EID & ","
        SBLine &= AnimalTag & ","
        ' An empty, unset or unparseable DateSold becomes an empty column.
        SBLine &= setDate(DateSold) & ","
        SBLine &= PrintComma(1)
        SBLine &= Buyer & ","
        SBLine &= AmountSoldFor & ","
        ' The eight empty columns keep Agent at 18 here, whereas the purchase line has Agent at
        ' 14, so the two layouts are not interchangeable.
        SBLine &= PrintComma(8)
        SBLine &= Agent & ","
        SBLine &= Transporter & ","
        SBLine &= VehicleRegNo & ","
        SBLine &= Venue & ","
        SBLine &= PaymentRecieved & ","
        SBLine &= TransferStatus & ","
        SBLine &= HGPFree & ","
        ' VendorDec keeps its trailing comma, so the line ends with an empty column 26, unlike the
        ' purchase line, which ends on a value.
        SBLine &= VendorDec & ","
        Return SBLine
    End Function
    ''' <summary>
    ''' Returns howmany commas, or an empty string when howmany is zero or less.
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
    ''' Returns the current culture's short date for a parseable string, dropping any time part. For
    ''' anything else it returns an empty string, since the Catch discards the error.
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
