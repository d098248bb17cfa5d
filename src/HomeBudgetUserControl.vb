' A user control for one home-purchase sheet. It turns price, downpayment, rate and term into a
' month-by-month loan schedule, lets additional principal be put on chosen months, and sets the
' house payment against an income grid and a living-expense grid to show the money left over.
' Input TextChanged handlers store numbers in the fields and rebuild the schedule through
' CalculateMonthOfInterest, which hands off to RecalculateMonthOfInterest. Text written to the
' output boxes then cascades through further TextChanged handlers into the payment, totals and
' left-over figures, all of which read the shared Decimal fields. Preview copies the displayed
' texts into report parameters for an MReportViewer.
Imports Microsoft.Reporting.WinForms

Partial Public Class HomeBudgetUserControl
    Inherits System.Windows.Forms.UserControl

    ' The sheet's inputs as numbers, as HomeResidentialData keeps them.
    Public _purchasePrice, _Downpayment, _LoanAmount, _Rate, _Year, _Month, _TaxYear, _Insurance, _other As Decimal
    ''' <summary>
    ''' The loan schedule, one row per month. CalculateMonthOfInterest replaces it with a new list,
    ''' so the binding source has to be pointed at the new instance afterwards.
    ''' </summary>
    Public YearOfEstimate As New List(Of YearOfEstimate)
    ''' <summary>
    ''' Rows of the living-expense grid; their Amount values are summed into TotalLivingExpense.
    ''' </summary>
    Public BuyResidentialExpense As New List(Of BuyResidentialExpense)
    ''' <summary>
    ''' Rows of the income grid, held in the same row type as the expenses and summed into
    ''' TotalIncome.
    ''' </summary>
    Public IncomeList As New List(Of BuyResidentialExpense)
    ''' <summary>
    ''' Set to True only when a grid deletion reports success.
    ''' </summary>
    Public DataChange As Boolean = False
    ''' <summary>
    ''' Principle holds the monthly principal-and-interest payment. interestOnly is the total
    ''' interest of the plain schedule, and InterestSaving is how much less is paid once additional
    ''' principal is applied. TotalLivingExpense is the expense grid's sum alone, without the house
    ''' payment.
    ''' </summary>
    Private PayAdditional, interestOnly, InterestSaving, Principle, TotalLivingExpense, TotalIncome As Decimal
    Private propertyTaxPerMonth, HomeInsPerMonth, otherPerMonth As Decimal
    Private previewTabIndex As Integer

    Public Sub New()
        InitializeComponent()
        ' Picks the first downpayment mode. CalculateMonthOfInterest tests the combo's text
        ' against "Percent" to decide how the downpayment is read.
        comboxDownpayment.SelectedIndex = 0
        ' The lists are empty at this point, so this mostly attaches the grids and writes zero
        ' totals.
        ConnectGrid()
    End Sub

    ' A sheet's title is the text of the tab that holds it.
    Public Property Title() As String
        Get
            ' A control not yet placed in a tab has an empty title.
            Return If(Parent Is Nothing, "", Parent.Text)
        End Get
        Set(ByVal value As String)
            ' Setting needs a parent, because the value is written straight to the parent's text.
            Parent.Text = value
        End Set
    End Property

    Private ReadOnly Property LoanAmount() As Decimal
        Get
            Return _LoanAmount
        End Get
    End Property

    ' Binds the grids to this sheet's lists and totals them.
    Public Sub ConnectGrid()
        ' Both grids bind to lists of the same row type; the income list goes to the second
        ' binding source.
        BuyResidentialExpenseBindingSource.DataSource = BuyResidentialExpense
        BuyResidentialExpenseBindingSource1.DataSource = IncomeList
        YearOfEstimateBindingSource.DataSource = YearOfEstimate
        ' The RowsRemoved handlers ignore their event arguments, so calling them directly with
        ' Nothing re-sums the income and expense totals.
        DataGridView1_RowsRemoved(DataGridView1, Nothing)
        LivingExpenseDatagridview_RowsRemoved(LivingExpenseDatagridview, Nothing)
    End Sub

#Region "calculations"
    ' A new schedule from the loan inputs: the loan amount, the term in months and one row a month
    ' from the start date.
    Private Sub CalculateMonthOfInterest()
        If comboxDownpayment.Text = "Percent" Then
            ' In percent mode the downpayment is a share of the price: a price of 200000 with 20
            ' gives 200000 - 40000 = 160000.
            _LoanAmount = _purchasePrice - _purchasePrice * _Downpayment / 100
        Else
            ' Otherwise it is an amount: 200000 - 20000 = 180000.
            _LoanAmount = _purchasePrice - _Downpayment
        End If
        ' A 30-year term gives 360 months. CInt below rounds a fractional month count, and zero
        ' years yields an empty schedule.
        _Month = _Year * 12
        txtLoanAmount.Text = FormatCurrency(_LoanAmount)
        txtloanTerm.Text = CStr(_Month)
        ' A fresh list means rows built earlier, with any additional principal entered on them,
        ' are not carried over.
        YearOfEstimate = New List(Of YearOfEstimate)
        For month As Integer = 1 To CInt(_Month)
            ' The first payment falls one month after the start date. The amounts are filled in by
            ' the recalculation that follows.
            YearOfEstimate.Add(New YearOfEstimate(month, txtdate.Value.Date.AddMonths(month), 0, _Rate, 0, 0))
        Next
        RecalculateMonthOfInterest()
        ' Rebinding is needed because the old list object stays bound until the source is pointed
        ' at the new one.
        YearOfEstimateBindingSource.DataSource = YearOfEstimate
    End Sub

    ' Works the schedule through with each month's additional principal: the monthly principal and
    ' interest, each month's interest, principal and balance, the interest saved against the plain
    ' schedule and the time left to pay.
    Public Sub RecalculateMonthOfInterest()
        ' The yearly percent becomes a monthly fraction: 6 gives 0.005.
        Dim monthlyRate As Decimal = _Rate / 1200
        Dim months As Integer = YearOfEstimate.Count
        ' With no months or no loan, the payment is zero and every row works out to zero.
        If months = 0 Or _LoanAmount <= 0 Then
            Principle = 0
        ElseIf monthlyRate = 0 Then
            ' At a zero rate the loan is simply split evenly over the months.
            Principle = _LoanAmount / months
        Else
            ' This is the level-payment formula. For 160000 at 0.005 over 360 months it gives 800
            ' / (1 - 1.005^-360), about 959.28. Math.Pow works in Double, so the result is
            ' converted back to Decimal.
            Principle = CDec(_LoanAmount * monthlyRate / (1 - Math.Pow(1 + monthlyRate, -months)))
        End If
        ' The total interest of the plain schedule: 959.28 × 360 - 160000 ≈ 185340.80. The Max
        ' keeps rounding from making it negative.
        interestOnly = Math.Max(Principle * months - _LoanAmount, 0)

        Dim balance As Decimal = _LoanAmount
        Dim interestPaid As Decimal = 0
        Dim monthsToPay As Integer = 0
        For Each row As YearOfEstimate In YearOfEstimate
            ' Only months that begin with a balance count, so paying off early shortens the time
            ' shown.
            If balance > 0 Then monthsToPay += 1
            row.InterestRate = _Rate
            ' Interest is charged on the balance at the start of the month: 160000 × 0.005 = 800
            ' in the first month.
            row.InterestAmount = balance * monthlyRate
            ' The principal is the rest of the payment, 159.28 in the first month, capped at the
            ' balance so the last month clears it exactly. Once the balance reaches zero, every
            ' later row gets zero interest and zero principal.
            row.Principle = Math.Min(Principle - row.InterestAmount, balance)
            row.PaymentIP = row.Principle + row.InterestAmount
            balance -= row.Principle
            ' Additional principal is applied after the scheduled part and capped at what remains.
            ' The balance never goes below zero, while the row keeps the amount as it was entered.
            balance -= Math.Min(row.AdditionalPrinciple, balance)
            row.CurrentUnpaidPrinciple = balance
            interestPaid += row.InterestAmount
        Next
        ' The saving is the plain schedule's interest minus the interest this run actually
        ' charged.
        InterestSaving = Math.Max(interestOnly - interestPaid, 0)

        txtInterestSaving.Text = FormatNumber(InterestSaving, 2)
        ' The months still paid are split into years and months: 250 gives 20 years 10 months.
        txtYearSaving.Text = CStr(monthsToPay \ 12)
        txtMonthSaving.Text = CStr(monthsToPay Mod 12)
        ' When this text changes, TxtPrinciple_TextChanged refreshes the house payment and totals.
        TxtPrinciple.Text = FormatNumber(Principle, 2)
        CalculateAll()
    End Sub

    ' The month's house payment: the principal and interest with a twelfth of the yearly tax,
    ' insurance and other; the monthly expenses include it.
    Private Sub CalculatePaymentPerMonth()
        ' The mortgage box shows only principal and interest. The total below adds the monthly
        ' tax, insurance and other: 959.28 + 300 + 100 + 0 = 1359.28.
        txtMortgagePayment.Text = FormatNumber(Principle, 2)
        txtTotalInEachMonth.Text = FormatNumber(Principle + propertyTaxPerMonth + HomeInsPerMonth + otherPerMonth, 2)
        ' The expense total shown includes this same house payment, so it is re-summed here.
        LivingExpenseDatagridview_RowsRemoved(LivingExpenseDatagridview, Nothing)
    End Sub

    Private Sub txtTotal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTotalNetIncome.TextChanged, txtTotalLivingExpense.TextChanged
        ' Left over = income - (grid expenses + house payment). With income 5000, expenses 2000
        ' and a house payment of 1359.28, that is 1640.72. This runs only when one of the two
        ' total texts actually changes.
        txtMoneyLeftOver.Text = FormatNumber(TotalIncome - (TotalLivingExpense + propertyTaxPerMonth + otherPerMonth + HomeInsPerMonth + Principle), 2)
    End Sub

    Private Sub LivingExpenseDatagridview_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LivingExpenseDatagridview.CellValueChanged
        ' Editing an amount re-totals by the same route as deleting a row.
        LivingExpenseDatagridview_RowsRemoved(sender, Nothing)
    End Sub
#End Region

#Region "inputs"
    ''' <summary>
    ''' A change in any one of the four loan boxes re-reads all four and rebuilds the whole
    ''' schedule.
    ''' </summary>
    Private Sub txtLoan_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHomeValue.TextChanged, txtLoanToValue.TextChanged, txtInterestRate.TextChanged, txtYears.TextChanged
        Validator.TxtChanged(txtHomeValue, _purchasePrice)
        Validator.TxtChanged(txtLoanToValue, _Downpayment)
        Validator.txtInterestChange(txtInterestRate, _Rate)
        Validator.TxtChanged(txtYears, _Year)
        CalculateMonthOfInterest()
    End Sub

    Private Sub txtYearlyCost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPropertyTax.TextChanged, txtHomeInsurance.TextChanged, TxtOther.TextChanged
        Validator.TxtChanged(txtPropertyTax, _TaxYear)
        Validator.TxtChanged(txtHomeInsurance, _Insurance)
        Validator.TxtChanged(TxtOther, _other)
        ' Yearly costs are spread over twelve months: a tax of 3600 becomes 300.
        propertyTaxPerMonth = _TaxYear / 12
        HomeInsPerMonth = _Insurance / 12
        otherPerMonth = _other / 12
        txtPropertyTaxPerMonth.Text = FormatNumber(propertyTaxPerMonth, 2)
        txtHomeInsPerMonth.Text = FormatNumber(HomeInsPerMonth, 2)
        txtOtherPerMonth.Text = FormatNumber(otherPerMonth, 2)
        CalculatePaymentPerMonth()
    End Sub

    ''' <summary>
    ''' The amount boxes share one key filter; the years box has its own, below.
    ''' </summary>
    Private Sub txtAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHomeValue.KeyPress, txtLoanToValue.KeyPress, txtInterestRate.KeyPress, txtPropertyTax.KeyPress, txtHomeInsurance.KeyPress, TxtOther.KeyPress
        Validator.textBoxKeyPress(CType(sender, TextBox), e)
    End Sub

    Private Sub txtYears_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtYears.KeyPress
        Validator.IntKeyPress(e)
    End Sub

    ' Leaving an amount formats it; TextChanged has already taken its value.
    Private Sub txtAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHomeValue.Leave, txtLoanToValue.Leave, txtPropertyTax.Leave, txtHomeInsurance.Leave, TxtOther.Leave
        Dim amount As Decimal
        Validator.txtLeave(CType(sender, TextBox), amount)
    End Sub

    Private Sub txtInterestRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInterestRate.Leave
        Validator.txtInterestLeave(txtInterestRate, _Rate)
    End Sub

    Private Sub txtInput_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHomeValue.Click, txtLoanToValue.Click, txtInterestRate.Click, txtYears.Click, txtPropertyTax.Click, txtHomeInsurance.Click, TxtOther.Click
        Validator.txtClick(CType(sender, TextBox))
    End Sub
#End Region

    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        Dim counter As Integer = 0
        Dim dialog As DialogResult
        ' The date is taken from the picker's text through an implicit conversion.
        Dim chosenDate As Date = PayAdditionPrincipleDate.Text
        ' An empty box applies nothing, but the schedule is still recalculated and rebound below.
        If txtPayAdditionPrinciple.Text <> "" Then
            '<-- do the additional add principle -->
            If (chkAllMonths.Checked) Then
                dialog = MessageBox.Show("Are you sure, you want to pay " + txtPayAdditionPrinciple.Text + " additional amount for every month?", "Confirm Additional Amount", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If dialog = Windows.Forms.DialogResult.Yes Then
                    For Each x As YearOfEstimate In YearOfEstimate
                        x.AdditionalPrinciple = PayAdditional
                    Next
                End If
                chkAllMonths.Checked = False
            Else
                ' Otherwise the payment goes to the first month dated on or after the chosen date.
                ' With payments on 1 Feb and 1 Mar, a chosen 15 Feb lands on the 1 Mar row. A date
                ' after the last payment matches no row.
                For Each row As YearOfEstimate In YearOfEstimate
                    counter = counter + 1
                    'if the Date is less than the 1st payment date
                    If chosenDate.Date < row.PaymentDate.Date Then
                        ' Only the first row can be dated after the chosen date here, because any
                        ' later row would have been reached through the between-dates branch of
                        ' the row before it.
                        If (counter = 1) Then
                            ' A month that already has additional principal is overwritten only
                            ' when AllFunction.Message returns True.
                            If (row.AdditionalPrinciple > 0) Then

                                If AllFunction.Message() Then
                                    row.AdditionalPrinciple = PayAdditional
                                End If
                            Else
                                row.AdditionalPrinciple = PayAdditional
                            End If
                            Exit For
                        End If
                    ElseIf chosenDate.Date = row.PaymentDate.Date Then
                        If (row.AdditionalPrinciple > 0) Then

                            If AllFunction.Message() Then
                                row.AdditionalPrinciple = PayAdditional
                            End If
                        Else
                            row.AdditionalPrinciple = PayAdditional
                        End If
                        Exit For
                    ElseIf chosenDate.Date > row.PaymentDate.Date AndAlso counter < YearOfEstimate.Count Then
                        If chosenDate.Date < YearOfEstimate(counter).PaymentDate.Date Then
                            If YearOfEstimate(counter).AdditionalPrinciple > 0 Then

                                If AllFunction.Message() Then
                                    YearOfEstimate(counter).AdditionalPrinciple = PayAdditional
                                End If
                            Else
                                YearOfEstimate(counter).AdditionalPrinciple = PayAdditional
                            End If
                            Exit For
                        End If

                    End If
                Next


            End If
        End If
        ' The schedule is worked through again with the new additional amounts.
        RecalculateMonthOfInterest()
        ' Clearing the box fires its TextChanged handler, which reads PayAdditional again from the
        ' now-empty box.
        txtPayAdditionPrinciple.Text = ""
        ' The list instance is unchanged, so the source is detached and reattached to make the
        ' grid re-read the edited rows.
        YearOfEstimateBindingSource.DataSource = Nothing
        YearOfEstimateBindingSource.DataSource = YearOfEstimate
    End Sub

    Private Sub YearOfEstimateDataGridView_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles YearOfEstimateDataGridView.CellFormatting
        ' Months carrying additional principal are tinted so they stand out in the schedule.
        If YearOfEstimateDataGridView.Columns(e.ColumnIndex).Name = "AdditionalPrincipleDataGridViewTextBoxColumn" Then
            If Not e.Value Is Nothing Then
                If e.Value > 0 Then
                    e.CellStyle.BackColor = Color.LightGreen
                End If
            End If
        End If
    End Sub

    Private Sub txtdate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdate.ValueChanged
        ' A new start date rebuilds the schedule, so its payment dates move with it.
        CalculateMonthOfInterest()
    End Sub

    Private Sub txtPayAdditionPrinciple_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayAdditionPrinciple.Click
        Validator.txtClick(txtPayAdditionPrinciple)
    End Sub

    Private Sub txtPayAdditionPrinciple_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPayAdditionPrinciple.KeyPress
        Validator.textBoxKeyPress(txtPayAdditionPrinciple, e)
    End Sub

    Private Sub txtPayAdditionPrinciple_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPayAdditionPrinciple.Leave
        Validator.txtLeave(txtPayAdditionPrinciple, PayAdditional)
    End Sub

    Private Sub txtPayAdditionPrinciple_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPayAdditionPrinciple.TextChanged
        ' PayAdditional is read from this box's text on every change; btnEnter_Click applies that
        ' value.
        Validator.TxtChanged(txtPayAdditionPrinciple, PayAdditional)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Both the button and the context-menu item route through here.
        If AllFunction.deleteDatagrid(LivingExpenseDatagridview) Then
            DataChange = True
        End If
    End Sub

    Private Sub LivingExpenseDatagridview_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles LivingExpenseDatagridview.EditingControlShowing

        If TypeOf e.Control Is ComboBox Then
            Dim comboBox As ComboBox = TryCast(e.Control, ComboBox)
            ' DropDown style lets the user type a value that is not yet in the list;
            ' CellValidating then adds it.
            comboBox.DropDownStyle = ComboBoxStyle.DropDown
        End If
    End Sub


    Private Sub LivingExpenseDatagridview_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles LivingExpenseDatagridview.DataError
        ' After the message, the edit is cancelled so the cell goes back to its previous value.
        AllFunction.DataGridViewErrorMessage()
        DirectCast(sender, DataGridView).CancelEdit()
    End Sub


    Private Sub LivingExpenseDatagridview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LivingExpenseDatagridview.KeyDown
        AllFunction.DeleteKeyDown(e, LivingExpenseDatagridview)
    End Sub

    Private Sub YearOfEstimateDataGridView_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles YearOfEstimateDataGridView.Paint
        ' This runs on every repaint of the schedule grid.
        AllFunction.ChangeColor(YearOfEstimateDataGridView, 2)
    End Sub

    Private Sub comboxDownpayment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboxDownpayment.SelectedIndexChanged
        ' Switching between percent and amount clears the box, so the old figure is not read under
        ' the other mode.
        txtLoanToValue.Text = ""
    End Sub
#Region "datagrid"
    Private Sub LivingExpenseDatagridview_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles LivingExpenseDatagridview.RowsRemoved
        ' The field keeps the grid sum alone. The text below adds the house payment, and
        ' txtTotal_TextChanged adds those parts itself: 2000 + 1359.28 shows as 3359.28.
        TotalLivingExpense = 0
        For Each expense As BuyResidentialExpense In BuyResidentialExpense
            TotalLivingExpense += expense.Amount
        Next
        txtTotalLivingExpense.Text = FormatNumber(TotalLivingExpense + propertyTaxPerMonth + otherPerMonth + HomeInsPerMonth + Principle, 2)
    End Sub
    ''' <summary>
    ''' This serves both grids. Text typed into a combo cell that is not yet among the items is
    ''' added to the editor's items and to the column's items, so the cell's value is one the column
    ''' accepts.
    ''' </summary>
    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating, LivingExpenseDatagridview.CellValidating

        If TypeOf DirectCast(sender, DataGridView).EditingControl Is DataGridViewComboBoxEditingControl Then
            Dim combo As DataGridViewComboBoxEditingControl = TryCast(DirectCast(sender, DataGridView).EditingControl, DataGridViewComboBoxEditingControl)
            If Not combo Is Nothing Then
                Dim dgView As DataGridView = combo.EditingControlDataGridView
                Dim txt = combo.Text
                If combo.Items.IndexOf(txt) = -1 Then
                    combo.Items.Add(txt)
                    combo.SelectedItem = txt
                    ' The column at the current cell is cast to a combo column, because the editor
                    ' found above belongs to that cell.
                    Dim column As DataGridViewComboBoxColumn = DirectCast(dgView.Columns(dgView.CurrentCell.ColumnIndex), DataGridViewComboBoxColumn)
                    If Not column Is Nothing Then
                        column.Items.Add(txt)
                    End If
                End If
                ' The typed text is written into the cell so the bound row picks it up.
                dgView.CurrentCell.Value = txt
            End If
        End If
    End Sub
    ''' <summary>
    ''' Editing an income amount re-sums the whole list; DataGridView1_RowsRemoved repeats the same
    ''' sum after deletions.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        TotalIncome = 0
        For Each income As BuyResidentialExpense In IncomeList
            TotalIncome += income.Amount
        Next
        txtTotalNetIncome.Text = FormatNumber(TotalIncome, 2)
    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        AllFunction.DataGridViewErrorMessage()
        DirectCast(sender, DataGridView).CancelEdit()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        AllFunction.DeleteKeyDown(e, DataGridView1)
    End Sub

    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        TotalIncome = 0
        For Each income As BuyResidentialExpense In IncomeList
            TotalIncome += income.Amount
        Next
        txtTotalNetIncome.Text = FormatNumber(TotalIncome, 2)
    End Sub
    '<---delete datagrid-->
    Private Sub btnDeleteIncome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteIncome.Click
        If AllFunction.deleteDatagrid(DataGridView1) Then
            DataChange = True
        End If
    End Sub
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If TypeOf e.Control Is ComboBox Then
            Dim comboBox As ComboBox = TryCast(e.Control, ComboBox)
            comboBox.DropDownStyle = ComboBoxStyle.DropDown
        End If
    End Sub
#End Region
#Region "Print-Preview"
    ''' <summary>
    ''' PrintOnly is set after Preview fills the report and before Show, so MReportViewer hides on
    ''' load and prints once rendering completes.
    ''' </summary>
    Public Sub PPrint()
        Dim Viewreport As New MReportViewer
        Preview(Viewreport)
        Viewreport.PrintOnly = True
        Viewreport.Show()
    End Sub

    Public Sub PPreview()
        Dim Viewreport As New MReportViewer
        ' Preview keeps the viewer visible, because PrintOnly stays False.
        Viewreport.Text = "Home Budget Estimate - Print Preview"
        Preview(Viewreport)
        Viewreport.Show()
    End Sub

    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        previewTabIndex = TabControl2.SelectedIndex
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' The context-menu item reuses the button's delete logic.
        btnDeleteIncome_Click(sender, e)
    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        ' The expense grid's menu item reuses its button's delete logic.
        btnDelete_Click(sender, e)
    End Sub

    Private Sub btnEnter_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnter.MouseEnter
        ' The buttons are highlighted on hover and go back to the first tab page's background on
        ' leave.
        btnEnter.BackColor = Color.FromKnownColor(KnownColor.ActiveBorder)
    End Sub

    Private Sub btnEnter_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnter.MouseLeave
        btnEnter.BackColor = Me.TabControl2.TabPages(0).BackColor
    End Sub

    Private Sub btnDeleteIncome_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteIncome.MouseEnter
        btnDeleteIncome.BackColor = Color.FromKnownColor(KnownColor.ActiveBorder)
    End Sub

    Private Sub btnDeleteIncome_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteIncome.MouseLeave
        btnDeleteIncome.BackColor = Me.TabControl2.TabPages(0).BackColor
    End Sub

    Private Sub btnDelete_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.MouseEnter
        btnDelete.BackColor = Color.FromKnownColor(KnownColor.ActiveBorder)
    End Sub

    Private Sub btnDelete_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.MouseLeave
        btnDelete.BackColor = Me.TabControl2.TabPages(0).BackColor
    End Sub

    Private Sub txtMoneyLetOver_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMoneyLeftOver.TextChanged
        ' The formatted text is compared with zero: zero or more shows green, and anything less
        ' shows red.
        If txtMoneyLeftOver.Text >= 0 Then
            txtMoneyLeftOver.BackColor = Color.LimeGreen
        Else
            txtMoneyLeftOver.BackColor = Color.Red
        End If
    End Sub

    Private Sub YearOfEstimateDataGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles YearOfEstimateDataGridView.DataError
        AllFunction.DataGridViewErrorMessage()
        DirectCast(sender, DataGridView).CancelEdit()
    End Sub

    Private Sub CalculateAll()
        ' Total paid = loan + plain interest - saving, which equals the loan plus the interest the
        ' schedule actually charges.
        txtTotalAmountPaidOff.Text = FormatNumber((LoanAmount + interestOnly) - InterestSaving, 2)
        txtInterestOnly.Text = FormatNumber(interestOnly - InterestSaving, 2)
    End Sub

    Private Sub TxtPrinciple_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrinciple.TextChanged
        ' Every change to the displayed monthly payment flows on into the house payment and the
        ' expense totals.
        CalculatePaymentPerMonth()
    End Sub
#End Region
    Private Sub Preview(ByVal Viewreport As MReportViewer)
        ' One single-element array is reused, and each parameter is passed in its own
        ' SetParameters call.
        Dim ReportParameter As ReportParameter() = New ReportParameter(0) {}
        'For the Expenses
        Dim taxes, insurance, other, total As Decimal
        ' An empty box leaves the amount at zero, since Nothing is zero for Decimal. Filled boxes
        ' are parsed back from their formatted text.
        If txtPropertyTaxPerMonth.Text <> "" Then
            taxes = CDbl(txtPropertyTaxPerMonth.Text)
        Else
            taxes = Nothing
        End If
        If txtHomeInsPerMonth.Text <> "" Then
            insurance = CDbl(txtHomeInsPerMonth.Text)
        Else
            insurance = Nothing
        End If
        If txtOtherPerMonth.Text <> "" Then
            other = CDbl(txtOtherPerMonth.Text)
        Else
            other = Nothing
        End If

        ' The three monthly extras are summed and sent as the "Taxes" parameter.
        total = taxes + insurance + other

        Dim reportds As ReportDataSource = New ReportDataSource
        reportds.Name = "YearOfEstimate"
        ' The report reads the viewer's own BindingSource, which is pointed at the schedule at the
        ' end of this method.
        reportds.Value = Viewreport.BindingSource
        Viewreport.ReportViewer1.LocalReport.DataSources.Clear()
        Viewreport.ReportViewer1.LocalReport.DataSources.Add(reportds)
        Viewreport.ReportViewer1.LocalReport.ReportEmbeddedResource = "HomeEstimate.BudgetIncome.rdlc"
        ' The report name uses the tab text, through Title.
        ReportParameter(0) = New ReportParameter("ReportName", "Home Budget Estimate: " + Title)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("StartDate", Me.txtdate.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("PurchasePrice", Me.txtHomeValue.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("DownPayment", Me.txtLoanToValue.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("LoanAmount", Me.txtLoanAmount.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("Rate", Me.txtInterestRate.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("Years", Me.txtYears.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("Months", Me.txtloanTerm.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("MonthlyPayment", Me.txtTotalInEachMonth.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("PaymentPerMonth", Me.TxtPrinciple.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("TotalAmountPaid", Me.txtTotalAmountPaidOff.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("TotalInterestPaid", Me.txtInterestOnly.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("InterestSaving", Me.txtInterestSaving.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ' Years and months left are joined into one phrase, such as "20 years 10 months".
        ReportParameter(0) = New ReportParameter("YearsRemain", Me.txtYearSaving.Text + " years " + Me.txtMonthSaving.Text + " months")
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("Income", Me.txtTotalNetIncome.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("Expenses", Me.txtTotalLivingExpense.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("TotalBalance", Me.txtMoneyLeftOver.Text)
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("Taxes", CStr(total))
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ' These two parameters carry fixed label text rather than figures.
        ReportParameter(0) = New ReportParameter("TotalIncome", "Monthly Income:")
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)
        ReportParameter(0) = New ReportParameter("Balance", "Total Balance:")
        Viewreport.ReportViewer1.LocalReport.SetParameters(ReportParameter)

        ' The schedule is attached last, after every parameter has been set.
        Viewreport.BindingSource.DataSource = Me.YearOfEstimate
    End Sub
End Class
