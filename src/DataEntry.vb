''' <summary>
''' A serializable ledger row shared by several kinds of entry: plain expenses, numbered checks,
''' entries whose monthly total is held as text, and loan payments with a paid amount, interest rate
''' and running balance. Each constructor fills only its own group of fields, and the rest stay at
''' their defaults (zero, False, Nothing or the default Date). Every constructor trims the time from
''' the entry date by writing it out as a short date and parsing it back. GetDisplayText then builds
''' one line of text from the date, description, check number and amount.
''' </summary>
<Serializable()> Public Class DataEntry

#Region "Variables"
    ' :: variables ::
    Private d_Date As Date
    Private d_Description As String
    Private d_CheckNo As String
    Private d_Amount As Decimal
    Private d_Check As Boolean
    ''' <summary>
    ''' Filled either from the TotalMonthly argument or, in the six-argument constructor, from an
    ''' amount passed as text; Amount is left at zero in that second case.
    ''' </summary>
    Private d_StringTotalMonthly As String
    Private d_TotalBalance As Decimal
    Private d_InterestRate As Decimal
    Private d_Paid As Decimal
    Private d_PaymentDate As Date
    ''' <summary>
    ''' Stored and returned as given; nothing in this class reads it.
    ''' </summary>
    Private d_DeleteIndex As Integer
    Private d_StringD As String
#End Region
#Region "Class Constructors"
    Public Sub New()
        ' :: default constructor for this class ::
    End Sub
    ' :: constructors ::
    Public Sub New(ByVal dates As Date, ByVal descriptions As String, _
                   ByVal Amount As Decimal, ByVal TotalMonthly As String, ByVal totalBalance As Decimal, _
                   ByVal check As Boolean, ByVal deleteIndex As Integer)
        ' FormatDateTime with ShortDate and CDate both use the current culture, so the text parses
        ' back to the same day at midnight, and any time of day is dropped; for example, a value
        ' at 14:30 comes back at 00:00.
        d_Date = CDate(FormatDateTime(dates, DateFormat.ShortDate))
        d_Description = descriptions
        d_Amount = Amount
        d_TotalBalance = totalBalance
        d_StringTotalMonthly = TotalMonthly
        d_Check = check
        d_DeleteIndex = deleteIndex
    End Sub
    ''' <summary>
    ''' Although dates is ByRef, the constructor only reads it, so the caller's variable is left
    ''' unchanged.
    ''' </summary>
    Public Sub New(ByRef dates As Date, ByVal descriptions As String, _
                   ByVal Amount As Decimal, ByVal check As Boolean)
        d_Date = CDate(FormatDateTime(dates, DateFormat.ShortDate))
        d_Description = descriptions
        d_Amount = Amount
        d_Check = check

    End Sub
    ''' <summary>
    ''' CheckNo stays Nothing and Check stays False with this constructor.
    ''' </summary>
    Public Sub New(ByRef dates As Date, ByVal descriptions As String, ByVal Amount As Decimal)
        d_Date = CDate(FormatDateTime(dates, DateFormat.ShortDate))
        d_Description = descriptions
        d_Amount = Amount

    End Sub
    ''' <summary>
    ''' Sets no description, so GetDisplayText shows an empty field there; PaymentDate keeps its
    ''' time of day, while the entry date is trimmed to midnight.
    ''' </summary>
    Public Sub New(ByVal dates As Date, ByVal PaymentDate As Date, ByVal amount As Decimal, _
                   ByVal paid As Decimal, ByVal interestRate As Decimal, ByVal TotalBalance As Decimal, _
                   ByVal check As Boolean, ByVal number As String, ByVal deleteIndex As Integer)
        d_Date = CDate(FormatDateTime(dates, DateFormat.ShortDate))
        d_Amount = amount
        d_Paid = paid
        d_InterestRate = interestRate
        d_TotalBalance = TotalBalance
        d_Check = check
        d_CheckNo = number
        d_PaymentDate = PaymentDate
        d_DeleteIndex = deleteIndex
    End Sub
    Public Sub New(ByVal Dates As Date, ByVal Descriptions As String, _
    ByVal CheckNo As String, ByVal Amount As Decimal, ByVal Check As Boolean)
        d_Amount = Amount
        d_Description = Descriptions
        d_Date = CDate(FormatDateTime(Dates, DateFormat.ShortDate))
        d_CheckNo = CheckNo
        d_Check = Check

    End Sub
    ''' <summary>
    ''' The amount text goes into TotalMonthly rather than Amount, so GetDisplayText for this entry
    ''' shows a zero currency amount.
    ''' </summary>
    Public Sub New(ByVal Dates As Date, ByVal Descriptions As String, _
    ByVal CheckNo As String, ByVal Amount As String, ByVal Check As Boolean, ByVal St As String)
        d_StringTotalMonthly = Amount
        d_Description = Descriptions
        d_Date = CDate(FormatDateTime(Dates, DateFormat.ShortDate))
        d_CheckNo = CheckNo
        d_Check = Check
        d_StringD = St
    End Sub
#End Region
#Region "Attiributes"

    ''' <summary>
    ''' Unlike the constructors, this setter stores the value with its time of day intact.
    ''' </summary>
    Public Property Dates() As Date
        Get
            Return d_Date
        End Get
        Set(ByVal value As Date)
            d_Date = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return d_Description
        End Get
        Set(ByVal value As String)
            d_Description = value
        End Set
    End Property

    Public Property CheckNo() As String
        Get
            Return d_CheckNo
        End Get
        Set(ByVal value As String)
            d_CheckNo = value
        End Set
    End Property

    Public Property Amount() As Decimal
        Get
            Return d_Amount
        End Get
        Set(ByVal value As Decimal)
            d_Amount = value
        End Set
    End Property

    Public Property Check() As Boolean
        Get
            Return d_Check
        End Get
        Set(ByVal value As Boolean)
            d_Check = value
        End Set
    End Property
    Public Property TotalMonthly() As String
        Get
            Return d_StringTotalMonthly
        End Get
        Set(ByVal value As String)
            d_StringTotalMonthly = value
        End Set
    End Property

    Public Property TotalBalance() As Decimal
        Get
            Return d_TotalBalance
        End Get
        Set(ByVal value As Decimal)
            d_TotalBalance = value
        End Set
    End Property

    Public Property InterestRate() As Decimal
        Get
            Return d_InterestRate
        End Get
        Set(ByVal value As Decimal)
            d_InterestRate = value
        End Set
    End Property

    Public Property Paid() As Decimal
        Get
            Return d_Paid
        End Get
        Set(ByVal value As Decimal)
            d_Paid = value
        End Set
    End Property

    Public Property PaymentDate() As Date
        Get
            Return d_PaymentDate
        End Get
        Set(ByVal value As Date)
            d_PaymentDate = value
        End Set
    End Property

    Public Property DeleteIndex() As Integer
        Get
            Return d_DeleteIndex
        End Get
        Set(ByVal value As Integer)
            d_DeleteIndex = value
        End Set
    End Property

    Public Property StringD() As String
        Get
            Return d_StringD
        End Get
        Set(ByVal value As String)
            d_StringD = value
        End Set
    End Property
#End Region
#Region "Methods"
    ''' <summary>
    ''' Joins date, description, check number and amount with sep; a Nothing description or check
    ''' number becomes empty text, and CStr leaves out a midnight time. For example, with sep "|",
    ''' description "Rent", check "101" and amount 1200 under a US culture, the result is the short
    ''' date followed by "|Rent|101|$1,200.00". FormatCurrency also follows the current culture.
    ''' </summary>
    Public Function GetDisplayText(ByVal sep As String) As String
        GetDisplayText = CStr(Dates) & sep & Description & sep & CheckNo & _
             sep & FormatCurrency(Amount)
    End Function
#End Region
End Class
