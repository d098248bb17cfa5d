''' <summary>
''' A serializable record of a residential purchase expense, holding a description, a bedroom count
''' kept as text, a quantity, a unit amount and a total. Each of the three constructors fills a
''' different subset of these fields, and whatever a constructor skips keeps its default: Nothing
''' for the text fields and zero for the numbers. The properties read and write the fields directly,
''' with no checks and no arithmetic, so TotalAmount never follows changes to QuantityUnit or
''' Amount.
''' </summary>
<Serializable()> Public Class BuyResidentialExpense
    Private d_BadroomUnit As String
    Private d_QuanlityUnit As Integer
    Private d_Decriptions As String
    Private d_Amount As Decimal
    Private d_TotalAmount As Decimal
    Public Sub New()

    End Sub
    Public Sub New(ByVal Des As String, ByVal Amt As Decimal)
        d_Amount = Amt
        d_Decriptions = Des
    End Sub
    ''' <summary>
    ''' The bedroom count arrives as an Integer but is kept as text, so BedroomUnit returns e.g.
    ''' "3". Total is stored as passed, not derived from quantity and amount.
    ''' </summary>
    Public Sub New(ByVal BedroomUnit As Integer, ByVal QuantityUnit As Integer, ByVal Amount As Decimal, ByVal Total As Decimal)
        d_BadroomUnit = CStr(BedroomUnit)
        d_QuanlityUnit = QuantityUnit
        d_Amount = Amount
        d_TotalAmount = Total
    End Sub
    Public Property Description() As String
        Get
            Return d_Decriptions
        End Get
        Set(ByVal value As String)
            d_Decriptions = value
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
    Public Property TotalAmount() As Decimal
        Get
            Return d_TotalAmount
        End Get
        Set(ByVal value As Decimal)
            d_TotalAmount = value
        End Set
    End Property
    Public Property BedroomUnit() As String
        Get
            Return d_BadroomUnit
        End Get
        Set(ByVal value As String)
            d_BadroomUnit = value
        End Set
    End Property
    Public Property QuantityUnit() As Integer
        Get
            Return d_QuanlityUnit
        End Get
        Set(ByVal value As Integer)
            d_QuanlityUnit = value
        End Set
    End Property
End Class
