''' <summary>
''' A serializable value type that holds one search rule: the field it filters, its kind (text, size
''' or date), an operator, a criterion, a size, a date kept as separate month, day and year, a
''' logical connector, an enclosure choice and a sequence number. Every property reads or writes one
''' private field, except FilterDate, which builds a date from the three parts each time it is read.
''' </summary>
<Serializable()> Public Structure SRule


#Region "filtering members"
    Public Enum FilterTypes
        Text
        Size
        Time
    End Enum

    Private _filterTitle As String
    Private _filterType As FilterTypes
    Private _filterTypeText As String
    Private _filterOperator As String

    ' date parts to not roll back pack
    Private _month As Integer
    ''' <summary>
    ''' These are kept as separate integers, not as a Date. As a structure, an unset rule has all
    ''' three at 0, which FilterDate cannot turn into a real date.
    ''' </summary>
    Private _day As Integer
    Private _year As Integer


#End Region

#Region "filter definers"

    Public Enum FilterEnclosureOptions
        Both
        WithEnclosures
        WithoutEnclosures
    End Enum

    Private _filterCriterion As String
    Private _filterFileSize As Integer
    Private _filterLogicalOperator As String
    Private _filterEnclosureOption As FilterEnclosureOptions
    ''' <summary>
    ''' Defaults to 0 in a fresh structure. Nothing here checks that it is unique or that it falls
    ''' in any range.
    ''' </summary>
    Private _filterSequence As Integer

#End Region


#Region " properties "

    Public Property FilterTitle() As String
        Get
            Return _filterTitle
        End Get
        Set(ByVal Value As String)
            _filterTitle = Value
        End Set
    End Property

    Public Property FilterType() As FilterTypes
        Get
            Return _filterType
        End Get
        Set(ByVal Value As FilterTypes)
            _filterType = Value
        End Set
    End Property

    Public Property FilterTypeText() As String
        Get
            Return _filterTypeText
        End Get
        Set(ByVal Value As String)
            _filterTypeText = Value
        End Set
    End Property

    Public Property FilterOperator() As String
        Get
            Return _filterOperator
        End Get
        Set(ByVal Value As String)
            _filterOperator = Value
        End Set
    End Property

    Public ReadOnly Property FilterDate() As Date
        Get
            Dim testDate As Date

            Try

                ' The Date constructor throws on impossible parts. For example, year 2005, month
                ' 2, day 30 fails, and so do the all-zero defaults.
                testDate = New Date(_year, _month, _day)

                Return testDate

            Catch ex As Exception

                ' Any invalid combination gives today's date at midnight instead of an error.
                ' Callers therefore cannot tell a bad stored date from a real one for today.
                Return Now.Date

            End Try
        End Get
    End Property

    Public Property FilterMonth() As Integer
        Get
            Return _month
        End Get
        Set(ByVal Value As Integer)
            ' Nothing is validated on set. A month outside 1 to 12 shows up only later, when
            ' FilterDate quietly falls back to today.
            _month = Value
        End Set
    End Property

    Public Property FilterDay() As Integer
        Get
            Return _day
        End Get
        Set(ByVal Value As Integer)
            _day = Value
        End Set
    End Property

    Public Property FilterYear() As Integer
        Get
            Return _year
        End Get
        Set(ByVal Value As Integer)
            _year = Value
        End Set
    End Property

    Public Property FilterCriterion() As String
        Get
            Return _filterCriterion
        End Get
        Set(ByVal Value As String)
            _filterCriterion = Value
        End Set
    End Property

    Public Property FilterFileSize() As Integer
        Get
            Return _filterFileSize
        End Get
        Set(ByVal Value As Integer)
            _filterFileSize = Value
        End Set
    End Property

    Public Property FilterLogicalOperator() As String
        Get
            Return _filterLogicalOperator
        End Get
        Set(ByVal Value As String)
            _filterLogicalOperator = Value
        End Set
    End Property

    Public Property FilterEnclosureOption() As FilterEnclosureOptions
        Get
            Return _filterEnclosureOption
        End Get
        Set(ByVal Value As FilterEnclosureOptions)
            _filterEnclosureOption = Value
        End Set
    End Property

    ' ++++ New For Number 3/24/2005
    Public Property FilterSequence() As Integer
        Get
            Return _filterSequence
        End Get
        Set(ByVal Value As Integer)

            _filterSequence = Value
        End Set
    End Property

#End Region

End Structure
