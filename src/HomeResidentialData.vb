Option Explicit On

Imports System.Collections.Generic

''' <summary>
''' HomeCalculator is the object that Projectserializer writes and reads as one whole document.
''' Every HomeResidentialData in HomeBudgetList, with its nested lists, therefore goes into the same
''' file.
''' </summary>
<Serializable()> _
	Public Class HomeCalculator
    ''' <summary>
    ''' BinaryFormatter stores this field under its name, so renaming it stops files saved earlier
    ''' from loading.
    ''' </summary>
    Public HomeBudgetList As List(Of HomeResidentialData)
    Public Sub New()
        ' A freshly built calculator starts with an empty list instead of Nothing. This includes
        ' the empty one that Deserialize returns when a read fails.
        HomeBudgetList = New List(Of HomeResidentialData)
    End Sub
End Class
''' <summary>
''' Each instance is one saved budget entry. It holds the loan inputs as Decimals, their typed text
''' in the txt* strings, and three lists for the schedule, expenses and income. As a Serializable
''' type, all the private fields below are written by field name, so renaming or removing one
''' changes what older files need in order to load.
''' </summary>
<Serializable()> _
Public Class HomeResidentialData
    Private _purchasePrice As Decimal
    Private _Downpayment As Decimal
    Private _LoanAmount As Decimal
    Private _Rate As Decimal
    Private _Year As Decimal
    Private _Month As Decimal
    Private _Date As Date
    Private _Choice As String
    Private _TaxYear As Decimal
    Private _Insurance As Decimal
    Private _Other As Decimal
    Private _Title As String
    ''' <summary>
    ''' Field initializers create the three lists and run for both constructors, so a new entry
    ''' never starts with Nothing. Only the property setters can replace a list, and they accept
    ''' Nothing as well.
    ''' </summary>
    Private _YearOfEstimate As New List(Of YearOfEstimate)
    Private _ExpeseList As New List(Of BuyResidentialExpense)
    ''' <summary>
    ''' Income uses the same item type as expenses. Both lists hold BuyResidentialExpense objects
    ''' and are told apart only by the property that holds them.
    ''' </summary>
    Private _IncomeList As New List(Of BuyResidentialExpense)
    ''' <summary>
    ''' The txt* strings keep the text forms apart from the Decimal fields, and nothing here keeps
    ''' the two in step. Setting PurchasePrice leaves txtPurchase as it was.
    ''' </summary>
    Private _txtPurchase As String
    Private _txtDownPayment As String
    Private _txtRate As String
    Private _txtYear As String
    Private _txtTaxYear As String
    Private _txtInsurance As String
    Private _txtOther As String
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Values are stored exactly as given. LoanAmount is not worked out from purchasePrice minus
    ''' downpayment, so a caller passing 200000, 40000 and 150000 keeps all three. The txt* strings
    ''' stay Nothing.
    ''' </summary>
    Public Sub New(ByVal purchasePrice As Decimal, ByVal downpayment As Decimal, ByVal loanamount As Decimal, ByVal rate As Decimal, ByVal year As Decimal, ByVal month As Decimal, ByVal date1 As Date, ByVal choice As String, ByVal taxyear As Decimal, ByVal insurance As Decimal, ByVal other As String, ByVal title As String)
        _purchasePrice = purchasePrice
        _Downpayment = downpayment
        _LoanAmount = loanamount
        _Rate = rate
        _Year = year
        _Month = month
        _Date = date1
        _Choice = choice
        _TaxYear = taxyear
        _Insurance = insurance
        ' other arrives as text and is converted with CType, so "1500" becomes 1500. Text that is
        ' not a number, including empty text, throws InvalidCastException out of the constructor.
        _Other = CType(other, Decimal)
        _Title = title

    End Sub
    ''' <summary>
    ''' The getter returns the stored list itself, so edits a caller makes to it show up in this
    ''' entry and in whatever document is saved next.
    ''' </summary>
    Public Property YearOfEstimate() As List(Of YearOfEstimate)
        Get
            Return _YearOfEstimate
        End Get
        Set(ByVal value As List(Of YearOfEstimate))
            _YearOfEstimate = value
        End Set
    End Property
    Public Property ExpenseList() As List(Of BuyResidentialExpense)
        Get
            Return _ExpeseList
        End Get
        Set(ByVal value As List(Of BuyResidentialExpense))
            _ExpeseList = value
        End Set
    End Property
    Public Property IncomeList() As List(Of BuyResidentialExpense)
        Get
            Return _IncomeList
        End Get
        Set(ByVal value As List(Of BuyResidentialExpense))
            _IncomeList = value
        End Set
    End Property
    Public Property Choice() As String
        Get
            Return _Choice
        End Get
        Set(ByVal value As String)
            _Choice = value
        End Set
    End Property
    Public Property title() As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = value
        End Set
    End Property
    Public Property Date1() As Date
        Get
            Return _Date
        End Get
        Set(ByVal value As Date)
            _Date = value
        End Set
    End Property
    Public Property Downpayment() As Decimal
        Get
            Return _Downpayment
        End Get
        Set(ByVal value As Decimal)
            _Downpayment = value
        End Set
    End Property
    Public Property Insurance() As Decimal
        Get
            Return _Insurance
        End Get
        Set(ByVal value As Decimal)
            _Insurance = value
        End Set
    End Property
    Public Property LoanAmount() As Decimal
        Get
            Return _LoanAmount
        End Get
        Set(ByVal value As Decimal)
            _LoanAmount = value
        End Set
    End Property
    Public Property Month() As Decimal
        Get
            Return _Month
        End Get
        Set(ByVal value As Decimal)
            _Month = value
        End Set
    End Property
    Public Property Other() As Decimal
        Get
            Return _Other
        End Get
        Set(ByVal value As Decimal)
            _Other = value
        End Set
    End Property
    Public Property PurchasePrice() As Decimal
        Get
            Return _purchasePrice
        End Get
        Set(ByVal value As Decimal)
            _purchasePrice = value
        End Set
    End Property
    Public Property Rate() As Decimal
        Get
            Return _Rate
        End Get
        Set(ByVal value As Decimal)
            _Rate = value
        End Set
    End Property
    Public Property TaxYear() As Decimal
        Get
            Return _TaxYear
        End Get
        Set(ByVal value As Decimal)
            _TaxYear = value
        End Set
    End Property
    Public Property Year() As Decimal
        Get
            Return _Year
        End Get
        Set(ByVal value As Decimal)
            _Year = value
        End Set
    End Property
    Public Property txtPurchase() As String
        Get
            Return _txtPurchase
        End Get
        Set(ByVal value As String)
            _txtPurchase = value
        End Set
    End Property
    Public Property txtDownpayment() As String
        Get
            Return _txtDownPayment
        End Get
        Set(ByVal value As String)
            _txtDownPayment = value
        End Set
    End Property
    Public Property txtRate() As String
        Get
            Return _txtRate
        End Get
        Set(ByVal value As String)
            _txtRate = value
        End Set
    End Property
    Public Property txtYear() As String
        Get
            Return _txtYear
        End Get
        Set(ByVal value As String)
            _txtYear = value
        End Set
    End Property
    Public Property txtTaxYear() As String
        Get
            Return _txtTaxYear
        End Get
        Set(ByVal value As String)
            _txtTaxYear = value
        End Set
    End Property
    Public Property txtInsurance() As String
        Get
            Return _txtInsurance
        End Get
        Set(ByVal value As String)
            _txtInsurance = value
        End Set
    End Property
    Public Property txtOther() As String
        Get
            Return _txtOther
        End Get
        Set(ByVal value As String)
            _txtOther = value
        End Set
    End Property
End Class
