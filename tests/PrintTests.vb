''' <summary>
''' Checks print preview and printing of one sheet filled with a 250,000 price, 50,000 down, 6% over
''' 30 years from 1 January 2027. The constructor fills the sheet for each test and Dispose closes
''' the window. The preview's page text is read from the viewer's first child control; printing is
''' caught by sending console output to a StringWriter for the test's length.
''' </summary>
Public Class PrintTests
    Implements IDisposable

    Private ReadOnly window As BuyResidential = NewWindow()
    Private ReadOnly sheet As HomeBudgetUserControl = window.userControl(0)

    Public Sub New()
        sheet.txtdate.Value = New Date(2027, 1, 1)
        sheet.txtHomeValue.Text = "250,000.00"
        sheet.txtLoanToValue.Text = "50,000.00"
        sheet.txtInterestRate.Text = "6"
        sheet.txtYears.Text = "30"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheSheetsFiguresAndRows()
        sheet.PPreview()
        Dim viewer As MReportViewer = Application.OpenForms.OfType(Of MReportViewer)().Single()
        ' The page is read only once PrintLayout has turned False.
        WaitFor(Function() Not viewer.PrintLayout)
        Dim page As String = viewer.ReportViewer1.Controls(0).Text
        ' The viewer is disposed before the asserts, so a failing assert leaves no window open.
        viewer.Dispose()
        Assert.Equal("Home Budget Estimate - Print Preview", viewer.Text)
        Assert.Contains("Report: Home Budget Estimate: Home Budget Estimate1 ", page)
        Assert.Contains("Purchase Price: 250,000.00", page)
        Assert.Contains("Principal and Interest Per Month: 1,199.10", page)
        Assert.Contains("Total Interest Paid: 231,676.38", page)
        ' First row: 200,000 at 6%/12 = 0.5% gives 1,000.00 interest; the 1,199.10 payment leaves
        ' 199.10 principal and 199,800.90 owing, due a month after the start.
        Assert.Contains(String.Join(vbTab, "1", "2/1/2027", "199.10", "1,000.00", "1,199.10", "0.00", "199,800.90"), page)
    End Sub

    <Fact>
    Public Sub PrintWritesTheReportOutAndClosesTheViewer()
        Dim printed As New IO.StringWriter()
        Dim screen As IO.TextWriter = Console.Out
        Console.SetOut(printed)
        Try
            sheet.PPrint()
            WaitFor(Function() Not Application.OpenForms.OfType(Of MReportViewer)().Any())
        Finally
            Console.SetOut(screen)
        End Try
        ' The loan amount line must appear exactly once in the printed text.
        Assert.Single(printed.ToString().Split({vbLf}, StringSplitOptions.None), Function(line) line.TrimEnd() = "Loan Amount: $200,000.00")
        ' The last row, 360, falls due 30 years after the start.
        Assert.Contains(String.Join(vbTab, "360", "1/1/2057"), printed.ToString())
    End Sub

End Class
