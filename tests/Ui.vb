Imports System.Threading

' Drives the program's windows on the test's own thread, as its message loop would.
Module Ui

    ' Runs the window messages until the condition holds.
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Throw New TimeoutException("The window did not get there in time.")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' Clicks the button with this text on the next box that shows one, as a person answers a modal
    ' box; seen gets the box first. Disposing the answer withdraws it.
    Public Function Answer(ByVal buttonText As String, Optional ByVal seen As Action(Of Form) = Nothing) As IDisposable
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        Dim ticks As Integer = 0
        AddHandler timer.Tick,
            Sub()
                ticks += 1
                If ticks > 50 Then timer.Dispose()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    Dim button = Controls(box).OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = buttonText)
                    If button IsNot Nothing Then
                        timer.Dispose()
                        If seen IsNot Nothing Then seen(box)
                        button.PerformClick()
                        Return
                    End If
                Next
            End Sub
        timer.Start()
        Return timer
    End Function

    Private Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ' The main window as the program shows it, with one estimate sheet.
    Public Function NewWindow() As BuyResidential
        Dim window As New BuyResidential()
        window.Show()
        window.ResNewTab()
        Return window
    End Function

    ' Grid lines, as a document holds them: description, amount, description, amount...
    Public Function Lines(ByVal ParamArray items As Object()) As List(Of BuyResidentialExpense)
        Dim result As New List(Of BuyResidentialExpense)
        For i As Integer = 0 To items.Length - 1 Step 2
            result.Add(New BuyResidentialExpense(CStr(items(i)), CDec(items(i + 1))))
        Next
        Return result
    End Function

    ' Runs the program as My.Application starts it, with these command-line arguments, on a thread of
    ' its own; inspect sees the main window once it is loaded, then the window is disposed, which
    ' ends the run without the closing prompt.
    Public Sub RunProgram(ByVal args As String(), ByVal inspect As Action(Of BuyResidential))
        Dim failure As Exception = Nothing
        Dim program As New Thread(
            Sub()
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler timer.Tick,
                    Sub()
                        Dim window = Application.OpenForms.OfType(Of BuyResidential)().FirstOrDefault(Function(w) Not w.InvokeRequired)
                        If window Is Nothing Then Return
                        timer.Dispose()
                        Try
                            inspect(window)
                            window.Dispose()
                        Catch ex As Exception
                            failure = ex
                            Application.ExitThread()
                        End Try
                    End Sub
                timer.Start()
                Try
                    Global.HomeEstimate.My.MyProject.Application.Run(args)
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        program.SetApartmentState(ApartmentState.STA)
        program.Start()
        If Not program.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The program did not end.")
        If failure IsNot Nothing Then Throw New Exception("Inspecting the window failed.", failure)
    End Sub

    ' A saved document with one estimate, written as the program writes it.
    Public Function SavedDocument(ByVal title As String) As String
        Dim sheet As New HomeResidentialData(250000D, 50000D, 200000D, 6D, 30D, 360D, New Date(2027, 1, 1), "Amount", 3600D, 1200D, "600", title)
        sheet.txtPurchase = "250,000.00" : sheet.txtDownpayment = "50,000.00" : sheet.txtRate = "6.0000%" : sheet.txtYear = "30"
        sheet.txtTaxYear = "3,600.00" : sheet.txtInsurance = "1,200.00" : sheet.txtOther = "600.00"
        sheet.IncomeList.Add(New BuyResidentialExpense("My Income", 5000D))
        Dim document As New HomeCalculator()
        document.HomeBudgetList.Add(sheet)
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".whbc")
        Projectserializer.Serialize(path, document)
        Return path
    End Function

End Module
