''' <summary>
''' Drives the first sheet of a new main window through its text boxes, grids and buttons, then
''' checks the figures it shows and the lists behind them. EnterLoan gives a 250,000 price at 6%
''' over 30 years from 1 January 2027 with the down payment as given, and EnterYearlyCosts adds
''' yearly tax, insurance and other costs. Tests that save, open or close documents start the
''' program anew through RunProgram with a command line. Each test gets its own window, disposed
''' afterwards.
''' </summary>
Public Class SheetTests
    Implements IDisposable

    Private ReadOnly window As BuyResidential = NewWindow()
    Private ReadOnly sheet As HomeBudgetUserControl = window.userControl(0)

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
    End Sub

    ''' <summary>
    ''' The down payment is read as an amount or a percent depending on comboxDownpayment.
    ''' </summary>
    Private Sub EnterLoan(ByVal downPayment As String)
        sheet.txtdate.Value = New Date(2027, 1, 1)
        sheet.txtHomeValue.Text = "250000"
        sheet.txtLoanToValue.Text = downPayment
        sheet.txtInterestRate.Text = "6"
        sheet.txtYears.Text = "30"
    End Sub

    ''' <summary>
    ''' The sheet shows each of these as a monthly figure, a twelfth: 300, 100 and 50.
    ''' </summary>
    Private Sub EnterYearlyCosts()
        sheet.txtPropertyTax.Text = "3600"
        sheet.txtHomeInsurance.Text = "1200"
        sheet.TxtOther.Text = "600"
    End Sub

    <Fact>
    Public Sub LoanGivesTheMonthlyPaymentScheduleAndTotals()
        EnterLoan("50000")
        ' 250,000 less 50,000 down.
        Assert.Equal("$200,000.00", sheet.txtLoanAmount.Text)
        Assert.Equal("360", sheet.txtloanTerm.Text)
        ' The level payment on 200,000 at 0.5% a month over 360 months.
        Assert.Equal("1,199.10", sheet.TxtPrinciple.Text)
        Assert.Equal(360, sheet.YearOfEstimateDataGridView.Rows.Count)
        Dim first As YearOfEstimate = sheet.YearOfEstimate(0)
        ' The first payment falls one month after the start date.
        Assert.Equal(New Date(2027, 2, 1), first.PaymentDate)
        ' First month's interest: 200,000 × 0.5% = 1,000.
        Assert.Equal(1000D, first.InterestAmount)
        Assert.Equal("199.10", FormatNumber(first.Principle, 2))
        Assert.Equal("0.00", FormatNumber(sheet.YearOfEstimate(359).CurrentUnpaidPrinciple, 2))
        ' 360 payments of about 1,199.10 total 431,676.38: 200,000 principal plus 231,676.38
        ' interest.
        Assert.Equal("431,676.38", sheet.txtTotalAmountPaidOff.Text)
        Assert.Equal("231,676.38", sheet.txtInterestOnly.Text)
        ' With no additional payments txtYearSaving shows the full 30.
        Assert.Equal("30", sheet.txtYearSaving.Text)

        ' A rate begun with a point or a minus sign: the last good rate stays, and leaving shows it.
        sheet.txtInterestRate.Focus()
        ' Text that is only "." or "-" is not a rate, so the 6% result stays; leaving the box
        ' writes the kept rate back with four decimals and a percent sign.
        sheet.txtInterestRate.Text = "."
        sheet.txtInterestRate.Text = "-"
        sheet.txtYears.Focus()
        Assert.Equal("6.0000%", sheet.txtInterestRate.Text)
        Assert.Equal("1,199.10", sheet.TxtPrinciple.Text)
    End Sub

    <Fact>
    Public Sub PercentDownPaymentIsAShareOfThePrice()
        ' Index 1 makes the down payment a percent: 20% of 250,000 is 50,000, the same loan as
        ' above.
        sheet.comboxDownpayment.SelectedIndex = 1
        EnterLoan("20")
        Assert.Equal("$200,000.00", sheet.txtLoanAmount.Text)
    End Sub

    <Fact>
    Public Sub NewStartDateRedatesTheSchedule()
        EnterLoan("50000")
        ' A new start date moves every payment: the first falls a month later, on 15 July 2030.
        sheet.txtdate.Value = New Date(2030, 6, 15)
        Assert.Equal(New Date(2030, 7, 15), sheet.YearOfEstimate(0).PaymentDate)
        ' Whatever list the sheet now holds, the grid's binding source must hold that same list.
        Assert.Same(sheet.YearOfEstimate, sheet.YearOfEstimateBindingSource.DataSource)
    End Sub

    <Fact>
    Public Sub YearlyCostsGiveMonthlyEstimatesAndTheHousePayment()
        EnterLoan("50000")
        EnterYearlyCosts()
        Assert.Equal("300.00", sheet.txtPropertyTaxPerMonth.Text)
        Assert.Equal("100.00", sheet.txtHomeInsPerMonth.Text)
        Assert.Equal("50.00", sheet.txtOtherPerMonth.Text)
        ' House payment: 1,199.10 + 300 + 100 + 50 = 1,649.10.
        Assert.Equal("1,649.10", sheet.txtTotalInEachMonth.Text)
    End Sub

    <Fact>
    Public Sub IncomeRowsAddUpAndDeletedRowsDropOut()
        sheet.IncomeList = Lines("My Income", 5000D, "Other", 1000D)
        sheet.ConnectGrid()
        Assert.Equal("6,000.00", sheet.txtTotalNetIncome.Text)
        ' Editing a cell updates the row's item and the total: 5,000 + 1,500.
        sheet.DataGridView1.Rows(1).Cells(1).Value = 1500D
        Assert.Equal("6,500.00", sheet.txtTotalNetIncome.Text)
        sheet.DataGridView1.ClearSelection()
        sheet.DataGridView1.Rows(0).Selected = True
        ' Deleting row 0 removes "My Income" from the list itself, leaving 1,500.
        sheet.btnDeleteIncome.PerformClick()
        Assert.Equal("1,500.00", sheet.txtTotalNetIncome.Text)
        Assert.Equal("Other", sheet.IncomeList.Single().Description)
    End Sub

    <Fact>
    Public Sub ExpensesTakeTheHousePaymentAndTheBalanceIsRedOnlyBelowZero()
        EnterLoan("50000")
        EnterYearlyCosts()
        ' Income equals the expenses exactly: 1,649.10 house payment + 500 food leaves 0, which
        ' shows green.
        sheet.IncomeList = Lines("My Income", 2149.1D)
        sheet.BuyResidentialExpense = Lines("Food Expenses", 500D)
        sheet.ConnectGrid()
        ' The mortgage line shows principal and interest only, not the tax, insurance and other
        ' costs.
        Assert.Equal("1,199.10", sheet.txtMortgagePayment.Text)
        Assert.Equal("2,149.10", sheet.txtTotalLivingExpense.Text)
        Assert.Equal("0.00", sheet.txtMoneyLeftOver.Text)
        Assert.Equal(Color.LimeGreen, sheet.txtMoneyLeftOver.BackColor)

        sheet.LivingExpenseDatagridview.Rows(0).Cells(1).Value = 500.01D
        ' One cent more makes the balance negative and red; zero itself counts as not below.
        Assert.Equal("-0.01", sheet.txtMoneyLeftOver.Text)
        Assert.Equal(Color.Red, sheet.txtMoneyLeftOver.BackColor)

        sheet.LivingExpenseDatagridview.ClearSelection()
        sheet.LivingExpenseDatagridview.Rows(0).Selected = True
        sheet.DeleteToolStripMenuItem1.PerformClick()
        ' Without the food row only the house payment is left: 2,149.10 − 1,649.10 = 500.
        Assert.Equal("1,649.10", sheet.txtTotalLivingExpense.Text)
        Assert.Equal("500.00", sheet.txtMoneyLeftOver.Text)
        Assert.Equal(Color.LimeGreen, sheet.txtMoneyLeftOver.BackColor)
    End Sub

    <Fact>
    Public Sub ANewDescriptionTypedIntoTheGridIsTakenWithoutAnEntryError()
        sheet.BuyResidentialExpense = New List(Of BuyResidentialExpense) From {New BuyResidentialExpense()}
        sheet.ConnectGrid()
        Dim grid As DataGridView = sheet.LivingExpenseDatagridview
        Dim entryError As Boolean = False
        Using Answer("OK", Sub(box) entryError = True)
            grid.CurrentCell = grid.Rows(0).Cells(0)
            grid.BeginEdit(True)
            grid.EditingControl.Text = "Car"
            ' Moving to another cell commits the typed description; the test needs no error box,
            ' the text among the column's items and the text in the list.
            grid.CurrentCell = grid.Rows(0).Cells(1)
        End Using
        Assert.False(entryError)
        Assert.True(DirectCast(grid.Columns(0), DataGridViewComboBoxColumn).Items.Contains("Car"))
        Assert.Equal("Car", sheet.BuyResidentialExpense(0).Description)
    End Sub

    <Fact>
    Public Sub AMistypedAmountShowsTheEntryErrorOnceAndKeepsTheLastGoodAmount()
        sheet.BuyResidentialExpense = Lines("Food", 500D)
        sheet.ConnectGrid()
        Dim grid As DataGridView = sheet.LivingExpenseDatagridview
        Dim boxes As Integer = 0
        ' Counting the boxes shows the error is reported once, not again as the cell is left.
        Answer("OK", Sub(box) boxes += 1)
        grid.CurrentCell = grid.Rows(0).Cells(1)
        grid.BeginEdit(True)
        grid.EditingControl.Text = "3o0"
        grid.CurrentCell = grid.Rows(0).Cells(0)
        Assert.Equal(1, boxes)
        ' The bad text is dropped and editing ends rather than staying open, and the amount stays
        ' 500.
        Assert.False(grid.IsCurrentCellInEditMode)
        Assert.Equal(500D, sheet.BuyResidentialExpense(0).Amount)
    End Sub

    <Fact>
    Public Sub AdditionalPaymentBetweenTwoPaymentsLandsOnTheLaterOne()
        EnterLoan("50000")
        ' 15 March falls between the 1 March and 1 April payments, so the extra goes to row 2, 1
        ' April.
        sheet.PayAdditionPrincipleDate.Value = New Date(2027, 3, 15)
        sheet.txtPayAdditionPrinciple.Text = "10000"
        sheet.btnEnter.PerformClick()

        Assert.Equal(New Date(2027, 4, 1), sheet.YearOfEstimate(2).PaymentDate)
        Assert.Equal(10000D, sheet.YearOfEstimate(2).AdditionalPrinciple)
        Assert.Equal(10000D, sheet.YearOfEstimate.Sum(Function(row) row.AdditionalPrinciple))
        ' The balance drops by more than 10,000 because that month's regular principal is paid as
        ' well.
        Assert.True(sheet.YearOfEstimate(2).CurrentUnpaidPrinciple < sheet.YearOfEstimate(1).CurrentUnpaidPrinciple - 10000D)
        Dim saving As Decimal = CDec(sheet.txtInterestSaving.Text)
        Assert.True(saving > 0D)
        ' The interest saved comes off both the interest and the total paid.
        Assert.Equal(FormatNumber(231676.38D - saving, 2), sheet.txtInterestOnly.Text)
        Assert.Equal(FormatNumber(431676.38D - saving, 2), sheet.txtTotalAmountPaidOff.Text)
        ' The loan ends before month 360.
        Assert.True(CInt(sheet.txtYearSaving.Text) * 12 + CInt(sheet.txtMonthSaving.Text) < 360)
        ' A payment once applied empties the entry box.
        Assert.Equal("", sheet.txtPayAdditionPrinciple.Text)

        ' A date after the last payment lands on no month.
        sheet.PayAdditionPrincipleDate.Value = New Date(2057, 6, 1)
        ' 1 June 2057 falls after the last due date, 1 January 2057, so the total stays 10,000.
        sheet.txtPayAdditionPrinciple.Text = "500"
        sheet.btnEnter.PerformClick()
        Assert.Equal(10000D, sheet.YearOfEstimate.Sum(Function(row) row.AdditionalPrinciple))
    End Sub

    <Fact>
    Public Sub AllMonthsPaysEveryMonthOnceConfirmed()
        EnterLoan("50000")
        sheet.chkAllMonths.Checked = True
        sheet.txtPayAdditionPrinciple.Text = "100"
        Answer("Yes")
        sheet.btnEnter.PerformClick()
        Assert.True(sheet.YearOfEstimate.All(Function(row) row.AdditionalPrinciple = 100D))
        Assert.False(sheet.chkAllMonths.Checked)
        ' 100 more each month shortens the term below 30 years.
        Assert.True(CInt(sheet.txtYearSaving.Text) < 30)
    End Sub

    <Fact>
    Public Sub AMonthsAdditionalPaymentIsReplacedOnlyWhenTheAnswerIsYes()
        EnterLoan("50000")
        sheet.PayAdditionPrincipleDate.Value = New Date(2027, 2, 1)
        sheet.txtPayAdditionPrinciple.Text = "500"
        sheet.btnEnter.PerformClick()
        ' The amount is typed again before each entry; with the month taken, No keeps 500 and Yes
        ' takes 700.
        sheet.txtPayAdditionPrinciple.Text = "700"
        Answer("No")
        sheet.btnEnter.PerformClick()
        Assert.Equal(500D, sheet.YearOfEstimate(0).AdditionalPrinciple)
        sheet.txtPayAdditionPrinciple.Text = "700"
        Answer("Yes")
        sheet.btnEnter.PerformClick()
        Assert.Equal(700D, sheet.YearOfEstimate(0).AdditionalPrinciple)
    End Sub

    <Fact>
    Public Sub SavedDocumentOpensAsItWasSaved()
        ' A fresh temporary path, so no earlier file is found.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".whbc")
        Dim saving As String = Nothing
        RunProgram({path},
            Sub(first)
                ' The path does not exist yet, so the window may open with no sheet; ResNewTab
                ' adds one.
                If first.userControl.Count = 0 Then first.ResNewTab()
                Dim saved As HomeBudgetUserControl = first.userControl(0)
                saved.txtdate.Value = New Date(2027, 1, 1)
                saved.txtHomeValue.Text = "250000"
                saved.txtLoanToValue.Text = "50000"
                saved.txtInterestRate.Text = "6"
                saved.txtYears.Text = "30"
                saved.txtPropertyTax.Text = "3600"
                saved.IncomeList = Lines("My Income", 5000D)
                saved.BuyResidentialExpense = Lines("Food Expenses", 500D)
                saved.ConnectGrid()
                saved.PayAdditionPrincipleDate.Value = New Date(2027, 3, 1)
                saved.txtPayAdditionPrinciple.Text = "10000"
                saved.btnEnter.PerformClick()
                saving = saved.txtInterestSaving.Text
                ' Tab 0 is "New Tab", tab 1 the sheet; the trailing space must survive saving and
                ' opening.
                first.TabControl1.TabPages(1).Text = "Our House "
                ' The save goes to the path from the command line, as the file read at the end
                ' shows.
                first.SaveToolStripMenuItem.PerformClick()
            End Sub)

        Dim sheetShown As HomeBudgetUserControl = Nothing
        Dim title As String = Nothing, figures As String = Nothing
        RunProgram({path},
            Sub(second)
                title = second.TabControl1.TabPages(1).Text
                sheetShown = second.userControl(0)
                With sheetShown
                    figures = String.Join("|", .txtdate.Value.ToShortDateString(), .txtLoanAmount.Text, .TxtPrinciple.Text, .txtInterestSaving.Text,
                        .txtPropertyTaxPerMonth.Text, .txtTotalNetIncome.Text, .txtTotalLivingExpense.Text, .txtMoneyLeftOver.Text)
                    ' Save As, cancelled, leaves the open file as it was.
                    .txtPropertyTax.Text = "4800"
                End With
                ' Cancelling Save As must leave the file as saved: the 4,800 tax must not reach
                ' it, as the 3,600 read below checks.
                Answer("Cancel")
                second.SaveAsToolStripMenuItem.PerformClick()
            End Sub)

        Assert.Equal("Our House ", title)
        ' The first payment is 1 February, so the 1 March payment is row 1.
        Assert.Equal(10000D, sheetShown.YearOfEstimate(1).AdditionalPrinciple)
        ' Expenses 1,199.10 + 300 tax + 500 food = 1,999.10; from 5,000 income that leaves
        ' 3,000.90.
        Assert.Equal(String.Join("|", "1/1/2027", "$200,000.00", "1,199.10", saving, "300.00", "5,000.00", "1,999.10", "3,000.90"), figures)
        Assert.True(CDec(saving) > 0D)
        Dim document As HomeResidentialData = Projectserializer.Deserialize(path).HomeBudgetList(0)
        ' Month holds the 360-month term.
        Assert.Equal(360D, document.Month)
        Assert.Equal(3600D, document.TaxYear)
    End Sub

    <Fact>
    Public Sub ClosingAndCancellingKeepsTheWindow()
        ' Cancel at the closing question keeps the window open and not disposed.
        Answer("Cancel")
        window.Close()
        Assert.False(window.IsDisposed)
        Assert.True(window.Visible)

        ' Yes, then cancelling the save dialog of a document never saved: nothing is saved, so the window stays too.
        RunProgram({},
            Sub(unsaved)
                ' The document has no path yet, so Yes leads to a second question, answered
                ' Cancel.
                Answer("Yes", Sub(box) Answer("Cancel"))
                unsaved.Close()
                Assert.False(unsaved.IsDisposed)
            End Sub)
    End Sub

End Class
