Option Explicit On

''' <summary>
''' Each instance is one row of a payment schedule, kept in HomeResidentialData.YearOfEstimate and
''' saved with it. As a Serializable type, its private fields are stored by name, so renaming one,
''' such as d_Months, stops older files from loading.
''' </summary>
<Serializable()> _
Public Class YearOfEstimate
	Private d_Months As Integer
	Private d_PaymentDate As DateTime
	Private d_Amount As Decimal
	Private d_InterestRate As Decimal
	Private d_InterestAmount As Decimal
	Private d_Principle As Decimal
	Private d_PaymentIP As Decimal
	Private d_AdditionalPrinciple As Decimal
	Private d_CurrentUnpaidPrinciple As Decimal
	Public Sub New()

	End Sub
	''' <summary>
	''' This constructor sets no Amount or InterestAmount, so both stay 0. Its fourth argument is
	''' Principle, and its fifth, balance, goes to CurrentUnpaidPrinciple.
	''' </summary>
	Public Sub New(ByVal Month As Integer, ByVal Paymentdate As DateTime, ByVal InterestRate As Decimal, ByVal Principle As Decimal, ByVal balance As Decimal)
		d_Months = Month
		d_PaymentDate = Paymentdate
		d_InterestRate = InterestRate
		d_Principle = Principle
		d_CurrentUnpaidPrinciple = balance
	End Sub
	''' <summary>
	''' This constructor leaves PaymentIP, AdditionalPrinciple and CurrentUnpaidPrinciple at 0. Here
	''' Amount is the third argument, whereas the five-argument form takes InterestRate third, so
	''' positional calls must match the overload that is picked.
	''' </summary>
	Public Sub New(ByVal Month As Integer, ByVal PaymentDate As DateTime, ByVal Amount As Decimal, ByVal InterestRate As Decimal, ByVal InterestAmount As Decimal, ByVal Principle As Decimal)

		d_Months = Month
		d_PaymentDate = PaymentDate
		d_Amount = Amount
		d_InterestRate = InterestRate
		d_InterestAmount = InterestAmount
		d_Principle = Principle
	End Sub
	''' <summary>
	''' This is the only constructor that sets all nine fields. The values are not checked against
	''' each other, so CurrentUnpaidPrinciple is whatever the caller computed.
	''' </summary>
	Public Sub New(ByVal Month As Integer, ByVal PaymentDate As DateTime, ByVal Amount As Decimal, ByVal InterestRate As Decimal, ByVal InterestAmount As Decimal, ByVal Principle As Decimal, ByVal PaymentIP As Decimal, ByVal AdditionalPrinciple As Decimal, ByVal CurrentUnpaidPrinciple As Decimal)
		d_Months = Month
		d_PaymentDate = PaymentDate
		d_Amount = Amount
		d_InterestRate = InterestRate
		d_InterestAmount = InterestAmount
		d_Principle = Principle
		d_PaymentIP = PaymentIP
		d_AdditionalPrinciple = AdditionalPrinciple
		d_CurrentUnpaidPrinciple = CurrentUnpaidPrinciple
	End Sub
	''' <summary>
	''' Month is stored as given and is not derived from PaymentDate.
	''' </summary>
	Public Property Month() As Integer
		Get
			Return d_Months
		End Get
		Set(ByVal value As Integer)
			d_Months = value
		End Set
	End Property
	Public Property PaymentDate() As DateTime
		Get
			Return d_PaymentDate
		End Get
		Set(ByVal value As DateTime)
			d_PaymentDate = value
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
	Public Property InterestRate() As Decimal
		Get
			Return d_InterestRate
		End Get
		Set(ByVal value As Decimal)
			d_InterestRate = value
		End Set
	End Property
	Public Property InterestAmount() As Decimal
		Get
			Return d_InterestAmount
		End Get
		Set(ByVal value As Decimal)
			d_InterestAmount = value
		End Set
	End Property
	Public Property Principle() As Decimal
		Get
			Return d_Principle
		End Get
		Set(ByVal value As Decimal)
			d_Principle = value
		End Set
	End Property
	Public Property PaymentIP() As Decimal
		Get
			Return d_PaymentIP
		End Get
		Set(ByVal value As Decimal)
			d_PaymentIP = value
		End Set
	End Property
	Public Property AdditionalPrinciple() As Decimal
		Get
			Return d_AdditionalPrinciple
		End Get
		Set(ByVal value As Decimal)
			d_AdditionalPrinciple = value
		End Set
	End Property
	Public Property CurrentUnpaidPrinciple() As Decimal
		Get
			Return d_CurrentUnpaidPrinciple
		End Get
		Set(ByVal value As Decimal)
			d_CurrentUnpaidPrinciple = value
		End Set
	End Property

End Class
