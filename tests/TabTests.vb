''' <summary>
''' Tests how the main estimate window manages its sheets and grids: adding, deleting and renaming
''' tabs, deleting grid rows, shading the amortization table on paint, and the about box. xUnit
''' builds a new instance for each test, so every test gets its own shown window from NewWindow with
''' one sheet already added, and Dispose closes it afterwards. The shown code places userControl(n)
''' on TabPages(n + 1), and DeleteTab refuses a page at index 0 titled "New Tab".
''' </summary>
Public Class TabTests
    Implements IDisposable

    Private ReadOnly window As BuyResidential = NewWindow()

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the shown window removes it from Application.OpenForms, which Answer and the
        ' about-box test search.
        window.Dispose()
    End Sub

    <Fact>
    Public Sub NewTabAddsANumberedSheetAndSelectsIt()
        window.ResNewTab()
        Assert.Equal(TabDrawMode.OwnerDrawFixed, window.TabControl1.DrawMode)
        Assert.Equal(3, window.TabControl1.TabCount)
        ' A second sheet is titled "Home Budget Estimate2 ", with its number and a trailing space.
        Assert.Equal("Home Budget Estimate2 ", window.TabControl1.TabPages(2).Text)
        Assert.Equal(2, window.TabControl1.SelectedIndex)
        Assert.Same(window.userControl(1), window.TabControl1.TabPages(2).Controls(0))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedSheetButNeverNewTab()
        window.ResNewTab()
        Dim second As HomeBudgetUserControl = window.userControl(1)
        ' Tab 1 holds the first sheet. After it is deleted, the second sheet moves to tab 1 and
        ' keeps the title "Home Budget Estimate2 ", so titles are not renumbered.
        window.TabControl1.SelectedIndex = 1
        window.DeleteToolStripMenuItem.PerformClick()
        Assert.Equal(2, window.TabControl1.TabCount)
        Assert.Same(second, window.userControl.Single())
        Assert.Equal("Home Budget Estimate2 ", window.TabControl1.TabPages(1).Text)

        Dim tabs As New TabControl()
        tabs.TabPages.Add("New Tab")
        ' Index 0 titled "New Tab" is refused: the result is False and the page stays.
        Assert.False(AllFunction.DeleteTab(tabs, True, 0))
        Assert.Equal(1, tabs.TabCount)
    End Sub

    <Fact>
    Public Sub DeletingTheLastSheetLeavesANewOne()
        Dim old As HomeBudgetUserControl = window.userControl(0)
        window.TabControl1.SelectedIndex = 1
        window.DeleteToolStripMenuItem.PerformClick()
        Assert.Equal(2, window.TabControl1.TabCount)
        ' With no sheet left, a fresh control takes the place of the deleted one, and its
        ' numbering starts again at 1.
        Assert.NotSame(old, window.userControl.Single())
        Assert.Same(window.userControl(0), window.TabControl1.TabPages(1).Controls(0))
        Assert.Equal("Home Budget Estimate1 ", window.TabControl1.TabPages(1).Text)
    End Sub

    <Fact>
    Public Sub RenameCarriesTheTextToTheTabAndItsSheet()
        window.RenameToolStripMenuItem.PerformClick()
        Assert.True(window.txtRename.Visible)
        Assert.Equal("Home Budget Estimate1", window.txtRename.Text)
        window.txtRename.Text = "Beach House"
        ' Moving focus away commits the rename. The text gets a trailing space on both tab and
        ' sheet, and the box hides.
        window.userControl(0).txtHomeValue.Focus()
        Assert.Equal("Beach House ", window.TabControl1.TabPages(1).Text)
        Assert.Equal("Beach House ", window.userControl(0).Title)
        Assert.False(window.txtRename.Visible)
    End Sub

    <Fact>
    Public Sub GridDeleteTakesTheSelectedRowsButNotTheNewRowLine()
        Dim sheet As HomeBudgetUserControl = window.userControl(0)
        sheet.IncomeList = Lines("My Income", 5000D, "Other", 1000D)
        sheet.ConnectGrid()
        For Each row As DataGridViewRow In sheet.DataGridView1.Rows
            row.Selected = True
        Next
        Dim key As New KeyEventArgs(Keys.Delete)
        ' Both data rows are selected. Deleting them empties IncomeList, recomputes the total as
        ' "0.00" and marks the key handled. Only the grid's new-row line is left.
        AllFunction.DeleteKeyDown(key, sheet.DataGridView1)
        Assert.True(key.Handled)
        Assert.Empty(sheet.IncomeList)
        Assert.Equal("0.00", sheet.txtTotalNetIncome.Text)
        Assert.True(sheet.DataGridView1.Rows.Cast(Of DataGridViewRow)().Single().IsNewRow)
        sheet.DataGridView1.Rows(0).Selected = True
        ' With only the new-row line selected, nothing is deleted and the result is False.
        Assert.False(AllFunction.deleteDatagrid(sheet.DataGridView1))
    End Sub

    <Fact>
    Public Sub AmortizationTableShadesItsFirstColumnsOnPaint()
        Dim grid As DataGridView = window.userControl(0).YearOfEstimateDataGridView
        Using picture As New Bitmap(200, 100)
            ' Drawing to a bitmap runs a paint, which is when the column shading is set.
            grid.DrawToBitmap(picture, New Rectangle(0, 0, 200, 100))
        End Using
        Assert.Equal(grid.ColumnHeadersDefaultCellStyle.BackColor, grid.Columns(1).DefaultCellStyle.BackColor)
        Assert.NotEqual(grid.ColumnHeadersDefaultCellStyle.BackColor, grid.Columns(2).DefaultCellStyle.BackColor)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramAndClosesOnOK()
        Dim shown As String = Nothing
        ' The about box's labels are captured just before OK is clicked.
        Answer("OK", Sub(box) shown = String.Join("|", box.Controls.OfType(Of Label)().Select(Function(label) label.Text)))
        window.btnAbout.PerformClick()
        Assert.Equal("Home Budgeting Calculator|Version 1.0.0.0|Copyright © Home Budgeting Calculator", shown)
        Assert.Empty(Application.OpenForms.OfType(Of AboutBox1)())
    End Sub

End Class
