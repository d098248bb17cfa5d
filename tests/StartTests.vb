<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    <Fact>
    Public Sub StartOpensTheMainWindowWithTheFileOnTheCommandLine()
        ' SavedDocument gives a file whose sheet tab is named "Our House ", passed as the
        ' command-line path.
        Dim path As String = SavedDocument("Our House ")
        Dim title As String = Nothing, price As String = Nothing, income As String = Nothing, tabs As Integer
        RunProgram({path},
            Sub(window)
                title = window.TabControl1.TabPages(1).Text
                tabs = window.TabControl1.TabCount
                price = window.userControl(0).txtHomeValue.Text
                income = window.userControl(0).txtTotalNetIncome.Text
            End Sub)
        ' Two tabs: "New Tab" and the opened sheet, whose price and income come from the file.
        Assert.Equal(2, tabs)
        Assert.Equal("Our House ", title)
        Assert.Equal("250,000.00", price)
        Assert.Equal("5,000.00", income)
    End Sub

End Class
