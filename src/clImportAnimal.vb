''' <summary>
''' Collects one animal's details as plain strings and renders them as a single comma-separated text
''' line whose first field is the literal Animal. Callers set any of the properties in any order and
''' then call ReturnSBImportLine. Nothing is checked or converted when a property is assigned.
''' ReturnSBImportLine places each value in a fixed column and pads unused columns with PrintComma.
''' It passes the birth and fate dates through setDate, so they come out in the current culture's
''' short date form or empty. The only state is the set of backing fields, so the line can be
''' rebuilt at any time and always reflects the latest values.
''' </summary>
Public Class clImportAnimal
    ''' <summary>
    ''' Every field is a String, including the date and year values, so nothing is parsed until
    ''' ReturnSBImportLine runs.
    ''' </summary>
    Private _AnimalTag As String
    Private _ElectID As String
    Private _SocietyID As String
    Private _NationalID As String
    Private _AlternativeID As String
    Private _TailTag As String
    Private _Tattoo As String
    Private _Sex As String
    Private _DOB As String
    Private _BirthYear As String
    Private _Fate As String
    Private _FateDate As String
    Private _Colour As String
    Private _ConcievedbyAI As String
    Private _ImplantedbyET As String
    Private _Classification As String
    Private _DamTag As String
    Private _SireTag As String
    Private _Grade As String
    Private _GroupCode1 As String
    Private _GroupCode2 As String
    Private _GroupCode3 As String
    Private _GroupCode4 As String
    Private _HornStatus As String
    Private _Prefix As String
    Private _Suffix As String
    Private _BloodtypingNumber As String
    Private _Note As String
    Private _EyePigment As String
    Private _LEyePigment As String
    Private _LeftEarTattoo As String
    Private _RightEarTattoo As String
    Private _BreedCode As String
    Private _Spare4 As String
    Private _Spare5 As String
    Private _Mob As String
    Private _RegoStatus As String
    Private _RegoDate As String
    Private _DefaultID As String
    Private _Owner As String
    Private _Breeder As String
    Private _ByIVF As String
    Private _ImplantDate As String
    Private _LotNo As String
    ''' <summary>
    ''' All properties follow this pattern: the setter stores the value unchanged and the getter
    ''' returns it. An unset property stays Nothing, which the &amp; operator in ReturnSBImportLine
    ''' turns into an empty column.
    ''' </summary>
    Property AnimalTag() As String
        Set(ByVal value As String)
            _AnimalTag = value
        End Set
        Get
            Return _AnimalTag
        End Get
    End Property
    Property ElectID() As String
        Set(ByVal value As String)
            _ElectID = value
        End Set
        Get
            Return _ElectID
        End Get
    End Property
    Property SocietyID() As String
        Set(ByVal value As String)
            _SocietyID = value
        End Set
        Get
            Return _SocietyID
        End Get
    End Property
    Property NationalID() As String
        Set(ByVal value As String)
            _NationalID = value
        End Set
        Get
            Return _NationalID
        End Get
    End Property
    Property AlternativeID() As String
        Set(ByVal value As String)
            _AlternativeID = value
        End Set
        Get
            Return _AlternativeID
        End Get
    End Property
    Property TailTag() As String
        Set(ByVal value As String)
            _TailTag = value
        End Set
        Get
            Return _TailTag
        End Get
    End Property
    Property Tattoo() As String
        Set(ByVal value As String)
            _Tattoo = value
        End Set
        Get
            Return _Tattoo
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
    Property DOB() As String
        Set(ByVal value As String)
            _DOB = value
        End Set
        Get
            Return _DOB
        End Get
    End Property
    Property BirthYear() As String
        Set(ByVal value As String)
            _BirthYear = value
        End Set
        Get
            Return _BirthYear
        End Get
    End Property
    Property Fate() As String
        Set(ByVal value As String)
            _Fate = value
        End Set
        Get
            Return _Fate
        End Get
    End Property
    Property FateDate() As String
        Set(ByVal value As String)
            _FateDate = value
        End Set
        Get
            Return _FateDate
        End Get
    End Property
    Property Colour() As String
        Set(ByVal value As String)
            _Colour = value
        End Set
        Get
            Return _Colour
        End Get
    End Property
    Property ConcievedbyAI() As String
        Set(ByVal value As String)
            _ConcievedbyAI = value
        End Set
        Get
            Return _ConcievedbyAI
        End Get
    End Property
    Property ImplantedbyET() As String
        Set(ByVal value As String)
            _ImplantedbyET = value
        End Set
        Get
            Return _ImplantedbyET
        End Get
    End Property
    Property Classification() As String
        Set(ByVal value As String)
            _Classification = value
        End Set
        Get
            Return _Classification
        End Get
    End Property
    Property DamTag() As String
        Set(ByVal value As String)
            _DamTag = value
        End Set
        Get
            Return _DamTag
        End Get
    End Property
    Property SireTag() As String
        Set(ByVal value As String)
            _SireTag = value
        End Set
        Get
            Return _SireTag
        End Get
    End Property
    Property Grade() As String
        Set(ByVal value As String)
            _Grade = value
        End Set
        Get
            Return _Grade
        End Get
    End Property
    Property GroupCode1() As String
        Set(ByVal value As String)
            _GroupCode1 = value
        End Set
        Get
            Return _GroupCode1
        End Get
    End Property
    Property GroupCode2() As String
        Set(ByVal value As String)
            _GroupCode2 = value
        End Set
        Get
            Return _GroupCode2
        End Get
    End Property
    Property GroupCode3() As String
        Set(ByVal value As String)
            _GroupCode3 = value
        End Set
        Get
            Return _GroupCode3
        End Get
    End Property
    Property GroupCode4() As String
        Set(ByVal value As String)
            _GroupCode4 = value
        End Set
        Get
            Return _GroupCode4
        End Get
    End Property
    Property HornStatus() As String
        Set(ByVal value As String)
            _HornStatus = value
        End Set
        Get
            Return _HornStatus
        End Get
    End Property
    Property Prefix() As String
        Set(ByVal value As String)
            _Prefix = value
        End Set
        Get
            Return _Prefix
        End Get
    End Property
    Property Suffix() As String
        Set(ByVal value As String)
            _Suffix = value
        End Set
        Get
            Return _Suffix
        End Get
    End Property
    Property BloodtypingNumber() As String
        Set(ByVal value As String)
            _BloodtypingNumber = value
        End Set
        Get
            Return _BloodtypingNumber
        End Get
    End Property
    Property Note() As String
        Set(ByVal value As String)
            _Note = value
        End Set
        Get
            Return _Note
        End Get
    End Property
    Property EyePigment() As String
        Set(ByVal value As String)
            _EyePigment = value
        End Set
        Get
            Return _EyePigment
        End Get
    End Property
    Property LEyePigment() As String
        Set(ByVal value As String)
            _LEyePigment = value
        End Set
        Get
            Return _LEyePigment
        End Get
    End Property
    Property BreedCode() As String
        Set(ByVal value As String)
            _BreedCode = value
        End Set
        Get
            Return _BreedCode
        End Get
    End Property
    Property LeftEarTattoo() As String
        Set(ByVal value As String)
            _LeftEarTattoo = value
        End Set
        Get
            Return _LeftEarTattoo
        End Get
    End Property
    Property RightEarTattoo() As String
        Set(ByVal value As String)
            _RightEarTattoo = value
        End Set
        Get
            Return _RightEarTattoo
        End Get
    End Property
    Property Spare4() As String
        Set(ByVal value As String)
            _Spare4 = value
        End Set
        Get
            Return _Spare4
        End Get
    End Property
    Property Spare5() As String
        Set(ByVal value As String)
            _Spare5 = value
        End Set
        Get
            Return _Spare5
        End Get
    End Property
    Property Mob() As String
        Set(ByVal value As String)
            _Mob = value
        End Set
        Get
            Return _Mob
        End Get
    End Property
    Property RegoStatus() As String
        Set(ByVal value As String)
            _RegoStatus = value
        End Set
        Get
            Return _RegoStatus
        End Get
    End Property
    Property RegoDate() As String
        Set(ByVal value As String)
            _RegoDate = value
        End Set
        Get
            Return _RegoDate
        End Get
    End Property
    Property DefaultID() As String
        Set(ByVal value As String)
            _DefaultID = value
        End Set
        Get
            Return _DefaultID
        End Get
    End Property
    Property Owner() As String
        Set(ByVal value As String)
            _Owner = value
        End Set
        Get
            Return _Owner
        End Get
    End Property
    Property Breeder() As String
        Set(ByVal value As String)
            _Breeder = value
        End Set
        Get
            Return _Breeder
        End Get
    End Property
    Property ByIVF() As String
        Set(ByVal value As String)
            _ByIVF = value
        End Set
        Get
            Return _ByIVF
        End Get
    End Property
    Property ImplantDate() As String
        Set(ByVal value As String)
            _ImplantDate = value
        End Set
        Get
            Return _ImplantDate
        End Get
    End Property
    Property LotNo() As String
        Set(ByVal value As String)
            _LotNo = value
        End Set
        Get
            Return _LotNo
        End Get
    End Property
    ''' <summary>
    ''' Builds the line column by column: each property is followed by its own comma, and each
    ''' PrintComma(n) adds n empty columns. Counting from zero with Animal at 0, AnimalTag lands at
    ''' 5, DOB at 11 and BirthYear at 17, after the four empties at 13 to 16. The final ByIVF is at
    ''' 140, giving 141 columns and 140 commas. Moving, adding or removing any line shifts every
    ''' column after it, so the order of statements here is the layout.
    ''' </summary>
    Function ReturnSBImportLine() As String
        Dim SBLine As String = "Animal" & ","
        ' Columns 1 and 2 are always empty, and Spare4 and Spare5 fill columns 3 and 4.
        SBLine &= "" & ","
        SBLine &= "" & ","
        SBLine &= Spare4 & ","
        SBLine &= Spare5 & ","
        SBLine &= AnimalTag & ","
        SBLine &= Sex & ","
        SBLine &= ElectID & ","
        SBLine &= SocietyID & ","
        SBLine &= NationalID & ","
        SBLine &= AlternativeID & ","
        ' Dates go through setDate, so an empty, unset or unparseable DOB yields an empty column
        ' instead of raising an error.
        SBLine &= setDate(DOB) & ","
        SBLine &= TailTag & ","
        ' Four empty columns, 13 to 16, between TailTag at 12 and BirthYear at 17.
        SBLine &= PrintComma(4)
        SBLine &= BirthYear & ","
        SBLine &= PrintComma(1)
        SBLine &= BreedCode & ","
        SBLine &= PrintComma(1)
        SBLine &= Fate & ","
        SBLine &= setDate(FateDate) & ","
        SBLine &= Colour & ","
        SBLine &= PrintComma(2)
        SBLine &= RegoStatus & ","
        ' RegoDate is written as stored, without setDate, so its text appears exactly as the
        ' caller set it.
        SBLine &= RegoDate & ","
        SBLine &= ConcievedbyAI & ","
        SBLine &= ImplantedbyET & ","
        SBLine &= PrintComma(1)
        SBLine &= Classification & ","
        SBLine &= DamTag & ","
        SBLine &= SireTag & ","
        SBLine &= PrintComma(2)
        SBLine &= Grade & ","
        SBLine &= GroupCode1 & ","
        SBLine &= GroupCode2 & ","
        SBLine &= HornStatus & ","
        ' Four empty columns, 40 to 43, put Prefix at 44.
        SBLine &= PrintComma(4)
        SBLine &= Prefix & ","
        SBLine &= Suffix & ","
        SBLine &= PrintComma(1)
        SBLine &= GroupCode3 & ","
        SBLine &= GroupCode4 & ","
        ' Six empty columns, 49 to 54, put ImplantDate at 55; like RegoDate it is copied verbatim
        ' rather than reformatted.
        SBLine &= PrintComma(6)
        SBLine &= ImplantDate & ","
        SBLine &= PrintComma(3)
        SBLine &= DefaultID & ","
        SBLine &= PrintComma(1)
        SBLine &= Mob & ","
        SBLine &= PrintComma(1)
        SBLine &= Note & ","
        ' Fourteen empty columns, 64 to 77, put BloodtypingNumber at 78.
        SBLine &= PrintComma(14)
        SBLine &= BloodtypingNumber & ","
        ' The 25 empty columns 79 to 103 place LEyePigment at 104, and the next 16 empties place
        ' Breeder at 121.
        SBLine &= PrintComma(25)
        SBLine &= LEyePigment & ","
        SBLine &= PrintComma(16)
        SBLine &= Breeder & ","
        SBLine &= RightEarTattoo & ","
        SBLine &= PrintComma(1)
        SBLine &= Owner & ","
        SBLine &= PrintComma(2)
        SBLine &= EyePigment & ","
        SBLine &= PrintComma(2)
        SBLine &= LeftEarTattoo & ","
        SBLine &= RightEarTattoo & ","
        ' Seven empty columns, 132 to 138, leave LotNo at 139 and ByIVF at 140.
        SBLine &= PrintComma(7)
        SBLine &= LotNo & ","
        ' ByIVF ends the line with no trailing comma, unlike every other value here.
        SBLine &= ByIVF

        Return SBLine

    End Function
    ''' <summary>
    ''' Returns howmany commas joined together; for example, 3 gives three commas. Each comma adds
    ''' one empty column when appended after a value's own comma. A count of zero or less skips the
    ''' loop and returns an empty string.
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
    ''' Turns a date string into the current culture's short date form, dropping any time part, or
    ''' returns an empty string. The parameter has no declared type, so it is an Object and
    ''' indate.Length is resolved at run time.
    ''' </summary>
    Private Function setDate(ByVal indate) As String
        Dim retDate As String = ""
        ' Any failure is swallowed by the empty Catch, so bad input gives an empty column rather
        ' than stopping the line from being built.
        Try
            ' A Nothing argument makes the Length call throw, and the Catch leaves the empty
            ' default. An empty string skips conversion and gives the same result.
            If indate.Length > 0 Then
                ' CDate parses with the current culture, so 07/03/2015 is read as 7 March under a
                ' day-first culture but as 3 July under a month-first one. The result is written
                ' back in that same culture's short pattern, for example 7/03/2015 for d/MM/yyyy.
                retDate = CDate(indate).ToShortDateString
            End If
        Catch ex As Exception

        End Try
        Return retDate
    End Function
End Class
