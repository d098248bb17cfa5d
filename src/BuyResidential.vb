' Runs a window of tabbed home budget estimates, one HomeBudgetUserControl on each tab page after
' the first, and saves and opens them as whbc files. Saving copies each control's figures and box
' texts into a HomeResidentialData record, gathers the records in the HomeCalculator and hands it
' to Projectserializer. Opening deserializes a HomeCalculator, grows or shrinks the tabs to match
' its list and copies each record back into its control. The userControl list and the tab pages
' must stay in step, entry k with page k+1, so each add or remove touches both.
Imports System.IO
Imports System.Threading
Imports System.Threading.Thread
Imports System.Net

Public Class BuyResidential

    ''' <summary>
    ''' Entry k belongs to tab page k+1, which is why every lookup by SelectedIndex subtracts one
    ''' and every title lookup adds one.
    ''' </summary>
    Public userControl As New List(Of HomeBudgetUserControl)
    ''' <summary>
    ''' While False, ResNewTab adds a page only when no estimate page is left. The flag is also
    ''' passed to DeleteTab and set back to True after each delete.
    ''' </summary>
    Public MouseOnTab As Boolean = True
    ''' <summary>
    ''' These four values are shared with AllFunction by the draw, locate and rename calls, so the
    ''' rename box lines up with the drawn tab.
    ''' </summary>
    Private LocationX As Decimal
    Private LocationY As Decimal
    Private LWidth As Decimal
    Private LHeight As Decimal
    Private LeftClick As Boolean
    ''' <summary>
    ''' Counter for default tab titles. ResNewTab resets it to zero whenever only one page is left,
    ''' so numbering starts again at 1.
    ''' </summary>
    Private num As Integer = 0
    Private RemoveIndex As Integer
    Public ThemesColor As Color
    ''' <summary>
    ''' Set to True when a tab is deleted. Together with a loaded path, it makes Open start a new
    ''' window instead of reusing this one.
    ''' </summary>
    Public DataChange As Boolean = False
    Dim FindNewTabPosition As Boolean = False

    Dim startpoint As Decimal
    Dim savedSheets As List(Of HomeResidentialData) = New List(Of HomeResidentialData)
    ''' <summary>
    ''' An empty string means no file belongs to this window. The save and open paths test for that
    ''' before touching the disk.
    ''' </summary>
    Dim sFilePath As String
    Dim NewFileLocation As String
    ''' <summary>
    ''' Routes the open dialog's choice into NewFileLocation instead of sFilePath.
    ''' </summary>
    Dim OpenNewdata As Boolean
    Dim Hcalculator As HomeCalculator = New HomeCalculator

    Sub New()

        '  We need to call this method. 
        InitializeComponent()
        ' Owner drawing makes the tab headers come only from the DrawItem handler hooked up on the
        ' next line.
        TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed
        AddHandler TabControl1.DrawItem, AddressOf tabControl1_DrawItem
        '  We can use code like this to hook up our new event to the TabControl. 
    End Sub

    Private Sub tabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)

        ' Uses the same position and size fields that the rename calls fill in.
        AllFunction.tabControl1_DrawItem(sender, e, TabControl1, LocationX, LWidth, LHeight)

    End Sub


    Private Sub TabControl1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyUp
        ' Makes Enter press the selected estimate's own Enter button, found through the
        ' page-to-list offset of one.
        Me.AcceptButton = userControl(TabControl1.SelectedIndex - 1).btnEnter
    End Sub

    Private Sub TabControl1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabControl1.MouseClick
        ' A right click first selects the tab under the pointer, so Delete and Rename act on that
        ' tab and not on the one shown before.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            For T = 0 To TabControl1.TabCount - 1

                If TabControl1.GetTabRect(T).Contains(e.Location) Then

                    TabControl1.SelectedIndex = T

                    Exit For

                End If

            Next

        End If
        AllFunction.TabRight_Click(Me.ContextMenuStrip1, sender, e)

    End Sub


    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        title.Focus()
        ' The list entry is dropped only when DeleteTab reports True. It uses RemoveIndex as it
        ' stands after that call, so the list stays aligned with the pages.
        If AllFunction.DeleteTab(TabControl1, MouseOnTab, RemoveIndex) = True Then

            userControl.RemoveAt(RemoveIndex)
            DataChange = True
        End If

        MouseOnTab = True

    End Sub
    Private Sub RenameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RenameToolStripMenuItem.Click

        title.Focus()
        AllFunction.findRenameLocation(LWidth, LHeight, LocationX, TabControl1)
        ' The rename box is placed over the selected tab using the size and position just worked
        ' out.
        AllFunction.RenameTab(TabControl1, txtRename, LWidth, LHeight, LocationX, 73)

    End Sub
    ''' <summary>
    ''' Commits a rename when the box loses focus. Typing "Condo" gives the tab "Condo " with a
    ''' trailing space, matching the default titles, and the control's Title gets the same text.
    ''' </summary>
    Private Sub txtRename_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRename.Leave
        TabControl1.TabPages.Item(TabControl1.SelectedIndex).Text = txtRename.Text & " "
        userControl(TabControl1.SelectedIndex - 1).Title = TabControl1.TabPages.Item(TabControl1.SelectedIndex).Text
        txtRename.Visible = False

    End Sub

    Private Sub NewTab_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewTab.Enter
        ' Once the tab control has finished selecting, and only while "New Tab" is still the page shown.
        BeginInvoke(New MethodInvoker(Sub() If TabControl1.SelectedTab Is NewTab Then ResNewTab()))

    End Sub
    ''' <summary>
    ''' At most one of the two blocks adds a page in a call, since after the first adds one TabCount
    ''' is at least 2. With MouseOnTab False and only the first page left, num resets to 0 and the
    ''' second block adds "Home Budget Estimate1 ".
    ''' </summary>
    Public Sub ResNewTab()
        Dim tp1 As TabPage = New TabPage
        Dim userCtl As HomeBudgetUserControl = New HomeBudgetUserControl
        If Me.TabControl1.TabCount <= 1 Then
            num = 0
        End If

        If MouseOnTab = True Then
            num = num + 1
            userControl.Add(userCtl)
            tp1.Controls.Add(userCtl)

            ' Number 3, for example, gives "Home Budget Estimate3 ", with the same trailing space
            ' a rename adds.
            tp1.Text = "Home Budget Estimate" & num & " "

            TabControl1.TabPages.Add(tp1)

            With userCtl
                .Dock = DockStyle.Fill

            End With

            ' Selecting the new last page shows the estimate just added.
            TabControl1.SelectedIndex = TabControl1.TabCount - 1
        End If

        If TabControl1.TabCount - 1 < 1 Then
            num = num + 1
            userControl.Add(userCtl)
            tp1.Controls.Add(userCtl)

            tp1.Text = "Home Budget Estimate" & num & " "

            TabControl1.TabPages.Add(tp1)

            With userCtl
                .Dock = DockStyle.Fill

            End With

            TabControl1.SelectedIndex = TabControl1.TabCount - 1
        End If
        title.Focus()

    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        Dim frmAbout As AboutBox1 = New AboutBox1
        frmAbout.ShowDialog()
    End Sub

    Private Sub PrintPreviewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem1.Click
        ' Printing and preview act on the control paired with the selected page.
        userControl(TabControl1.SelectedIndex - 1).PPreview()

    End Sub

    Private Sub PrintToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem1.Click
        userControl(TabControl1.SelectedIndex - 1).PPrint()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        ' A cancelled dialog leaves the path empty, so nothing is saved and the open file keeps its path.
        Dim currentPath As String = sFilePath
        sFilePath = ""
        OpenSaveDialog()
        SaveAsFiles()
        If sFilePath = "" Then sFilePath = currentPath
        lbLocation.Text = sFilePath
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        If sFilePath = "" Then
            OpenSaveDialog()
        End If
        SaveAsFiles()
        lbLocation.Text = sFilePath

    End Sub
    ''' <summary>
    ''' Without a path it returns at once, which is how a cancelled save dialog ends up saving
    ''' nothing.
    ''' </summary>
    Private Sub SaveAsFiles()
        If sFilePath = "" Then
            Exit Sub
        End If
        Hcalculator.HomeBudgetList.Clear()
        Dim i As Integer

        Dim DownPayment As String
        Dim savedSheet As HomeResidentialData
        For i = 0 To userControl.Count - 1
            ' Only the exact text "Amount" is stored as "Amount". Any other combo text, empty
            ' included, is stored as "Percent".
            If userControl(i).comboxDownpayment.Text = "Amount" Then
                DownPayment = "Amount"
            Else
                DownPayment = "Percent"
            End If

            ' The title comes from page i+1, the page that holds control i. CDate raises an error,
            ' not caught here, if the date box text cannot be read as a date.
            savedSheet = New HomeResidentialData(userControl(i)._purchasePrice, _
            userControl(i)._Downpayment, userControl(i)._LoanAmount, _
            userControl(i)._Rate, userControl(i)._Year, userControl(i)._Month, _
            CDate(userControl(i).txtdate.Text), DownPayment, userControl(i)._TaxYear, userControl(i)._Insurance, CStr(userControl(i)._other), _
                     TabControl1.TabPages(i + 1).Text)
            savedSheet.YearOfEstimate = userControl(i).YearOfEstimate
            savedSheet.ExpenseList = userControl(i).BuyResidentialExpense
            savedSheet.IncomeList = userControl(i).IncomeList

            ' The raw box texts are kept beside the numbers, so opening can refill the boxes
            ' exactly as typed.
            savedSheet.txtPurchase = userControl(i).txtHomeValue.Text
            savedSheet.txtDownpayment = userControl(i).txtLoanToValue.Text
            savedSheet.txtRate = userControl(i).txtInterestRate.Text
            savedSheet.txtYear = userControl(i).txtYears.Text
            savedSheet.txtTaxYear = userControl(i).txtPropertyTax.Text
            savedSheet.txtInsurance = userControl(i).txtHomeInsurance.Text
            savedSheet.txtOther = userControl(i).TxtOther.Text
            savedSheets.Add(savedSheet)
        Next
        ' The calculator's list is replaced by savedSheets before serializing, so the file holds
        ' what that list holds at this point.
        Hcalculator.HomeBudgetList = savedSheets
        Projectserializer.Serialize(sFilePath, Hcalculator)

    End Sub

    Private Sub OpenSaveDialog()
        Try

            SaveFileDialog1.Title = "Save whbc Document"

            SaveFileDialog1.Filter = "whbc Documents (*.whbc)|*.whbc"

            ' A cancel or an error from the dialog returns before the assignment below, leaving
            ' sFilePath as it was.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then

                Exit Sub

            End If
        Catch ex As Exception

            Exit Sub

        End Try
        sFilePath = SaveFileDialog1.FileName
    End Sub

    Private Sub BuyResidential_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim choice As DialogResult
        choice = MessageBox.Show("Do you want to save the changes?", "Loan Calculator", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
        If choice = Windows.Forms.DialogResult.Yes Then
            ' Passing the closing arguments through lets the Save handler run unchanged. Answering
            ' No closes without saving.
            SaveToolStripMenuItem_Click(sender, e)
            ' A cancelled save dialog saves nothing, so the window stays open.
            If sFilePath = "" Then e.Cancel = True
        ElseIf choice = Windows.Forms.DialogResult.Cancel Then
            e.Cancel = True
        End If
    End Sub

    Private Sub BuyResidential_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStrip1.BringToFront()
        OpenURL()
        CustomerAlert()
        TabControl1.BringToFront()
        lbLocation.Text = sFilePath
        ' Each non-empty argument overwrites the path, so the last one wins. A path set on a form
        ' started by OpenNewFile is kept when there are no arguments.
        For Each arg In My.Application.CommandLineArgs
            Try
                If arg <> "" Then
                    sFilePath = arg
                End If
            Catch

            End Try

        Next

        ' If nothing is loaded, Hcalculator keeps the object made in its field initializer, and
        ' OpenHCalculator builds tabs from whatever list that holds.
        OpenFiles()
        OpenHCalculator()
        lbLocation.Text = sFilePath
        title.Focus()

    End Sub

    ''' <summary>
    ''' Any failure to read the message is swallowed, and the label is shown only for non-empty
    ''' text.
    ''' </summary>
    Private Sub CustomerAlert()
        Try
            Dim Message As String = ReadOnlineTextFile("http://www.homesoftware.example/FreeSoftware.txt")
            If Message <> "" Then
                lbads.Visible = True
                lbads.Text = Message

            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Reads the whole response body as one string with the user's default network credentials.
    ''' Errors pass to the caller.
    ''' </summary>
    Private Function ReadOnlineTextFile(ByVal URL As String) As String

        Dim WebConn As WebRequest = Nothing

        Dim ReadStream As Stream = Nothing

        Dim MyStreamReader As StreamReader = Nothing

        Dim WebResp As HttpWebResponse = Nothing

        Dim Result As String = ""

        WebConn = WebRequest.Create(URL)

        WebConn.Credentials = CredentialCache.DefaultCredentials

        WebResp = CType(WebConn.GetResponse(), HttpWebResponse)

        ReadStream = WebResp.GetResponseStream()

        MyStreamReader = New StreamReader(ReadStream)

        Result = MyStreamReader.ReadToEnd()

        MyStreamReader.Close()

        ReadStream.Close()

        WebResp.Close()

        Return Result

    End Function


    Private Sub OpenOpenDialog()


        OpenFileDialog1.Title = "Open whbc Document"

        OpenFileDialog1.Filter = "whbc Documents (*.whbc)|*.whbc"

        ' A cancel changes neither path. Otherwise the choice goes to NewFileLocation when opening
        ' into a new window, and to sFilePath when opening here.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            If OpenNewdata = True Then
                NewFileLocation = OpenFileDialog1.FileName

            Else
                sFilePath = OpenFileDialog1.FileName
            End If


        End If

    End Sub

    Private Sub OpenFiles()
        If sFilePath = "" Then
            Exit Sub
        End If
        ' An empty or missing path leaves the current Hcalculator untouched.
        If Not File.Exists(sFilePath) Then
            Exit Sub
        End If
        Hcalculator = Projectserializer.Deserialize(sFilePath)

    End Sub
    Private Sub OpenInNewWindow()
        OpenNewdata = True
        NewFileLocation = ""
        OpenOpenDialog()
        If NewFileLocation = "" Then
            Exit Sub
        End If
        ' The form runs on its own STA thread with its own message loop, which Windows Forms
        ' dialogs and the clipboard require. This window stays usable meanwhile.
        Dim newfile As Thread = New Thread(AddressOf OpenNewFile)
        newfile.SetApartmentState(System.Threading.ApartmentState.STA)
        newfile.Start()
        OpenNewdata = False
    End Sub
    Private Sub OpenNewFile()

        Dim newForm As BuyResidential = New BuyResidential
        ' The path is set before Application.Run, so the new form's Load opens that file.
        newForm.sFilePath = NewFileLocation
        Application.Run(newForm)

    End Sub


    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' A loaded file or changed data keeps this window as it is and opens the chosen file
        ' elsewhere. Otherwise the file replaces this window's contents.
        If sFilePath <> "" Or DataChange = True Then
            OpenInNewWindow()

        Else
            OpenOpenDialog()
            OpenFiles()
            OpenHCalculator()
            lbLocation.Text = sFilePath

        End If

    End Sub

    Private Sub OpenHCalculator()

        If Hcalculator.HomeBudgetList.Count > 0 Then

            ' One page more than the record count is needed, because the first page holds no
            ' estimate.
            While TabControl1.TabCount < Hcalculator.HomeBudgetList.Count + 1

                ResNewTab()

            End While

            MouseOnTab = False
            ' Extra pages are removed one at a time, each page together with its control, and the
            ' last page is selected after each step. MouseOnTab is False meanwhile, so ResNewTab
            ' cannot add a page back while more than one is left.
            While TabControl1.TabCount > Hcalculator.HomeBudgetList.Count + 1
                userControl.RemoveAt(TabControl1.SelectedIndex - 1)

                TabControl1.TabPages.RemoveAt(TabControl1.SelectedIndex)

                TabControl1.SelectedIndex = TabControl1.TabCount - 1

            End While

            MouseOnTab = True
            Dim i As Integer
            For i = 0 To Hcalculator.HomeBudgetList.Count - 1

                userControl(i)._purchasePrice = Hcalculator.HomeBudgetList(i).PurchasePrice
                userControl(i)._Downpayment = Hcalculator.HomeBudgetList(i).Downpayment
                userControl(i).comboxDownpayment.Text = Hcalculator.HomeBudgetList(i).Choice
                userControl(i)._LoanAmount = Hcalculator.HomeBudgetList(i).LoanAmount
                userControl(i)._Rate = Hcalculator.HomeBudgetList(i).Rate
                ' A stored year of zero or less keeps the control's current year and also skips
                ' RecalculateMonthOfInterest below.
                If Hcalculator.HomeBudgetList(i).Year > 0 Then
                    userControl(i)._Year = Hcalculator.HomeBudgetList(i).Year
                End If
                userControl(i)._Month = Hcalculator.HomeBudgetList(i).Month
                userControl(i)._TaxYear = Hcalculator.HomeBudgetList(i).TaxYear
                userControl(i)._Insurance = Hcalculator.HomeBudgetList(i).Insurance
                userControl(i)._other = Hcalculator.HomeBudgetList(i).Other
                TabControl1.TabPages(i + 1).Text = Hcalculator.HomeBudgetList(i).title
                userControl(i).txtHomeValue.Text = Hcalculator.HomeBudgetList(i).txtPurchase
                userControl(i).comboxDownpayment.Text = Hcalculator.HomeBudgetList(i).Choice
                userControl(i).txtLoanToValue.Text = Hcalculator.HomeBudgetList(i).txtDownpayment
                ' The loan amount box is refilled from the number, formatted as currency, because
                ' no raw text of it is saved.
                userControl(i).txtLoanAmount.Text = FormatCurrency(Hcalculator.HomeBudgetList(i).LoanAmount)
                userControl(i).txtInterestRate.Text = Hcalculator.HomeBudgetList(i).txtRate
                userControl(i).txtYears.Text = Hcalculator.HomeBudgetList(i).txtYear
                userControl(i).txtPropertyTax.Text = Hcalculator.HomeBudgetList(i).txtTaxYear
                userControl(i).txtHomeInsurance.Text = Hcalculator.HomeBudgetList(i).txtInsurance
                userControl(i).TxtOther.Text = Hcalculator.HomeBudgetList(i).txtOther
                userControl(i).txtdate.Value = Hcalculator.HomeBudgetList(i).Date1

                userControl(i).BuyResidentialExpense = Hcalculator.HomeBudgetList(i).ExpenseList
                userControl(i).IncomeList = Hcalculator.HomeBudgetList(i).IncomeList
                userControl(i).YearOfEstimate = Hcalculator.HomeBudgetList(i).YearOfEstimate
                If Hcalculator.HomeBudgetList(i).Year > 0 Then
                    userControl(i).RecalculateMonthOfInterest()
                End If
                ' The lists are assigned before ConnectGrid, so the grids bind to the loaded data.
                userControl(i).ConnectGrid()


            Next
        End If


    End Sub

    Private Sub ToolStripLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel2.Click
        OpenURL()


    End Sub

    ''' <summary>
    ''' The first run opens the thank-you page and clears the setting, so every later call opens the
    ''' home page. Load calls this on each start.
    ''' </summary>
    Private Sub OpenURL()
        ' Where no browser can be started the program goes on, and the first run is still recorded.
        On Error Resume Next
        If My.Settings.FirstTimeOpen = True Then
            System.Diagnostics.Process.Start("http://homesoftware.example/HBCThanks.aspx")
            My.Settings.FirstTimeOpen = False
            My.Settings.Save()
        Else

            System.Diagnostics.Process.Start("http://homesoftware.example")
        End If

    End Sub

    Private Sub lbads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbads.Click
        OpenURL()

    End Sub
End Class
