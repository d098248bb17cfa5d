<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HomeBudgetUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.BudgetEstimate = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.btnDeleteIncome = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtTotalNetIncome = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTotalInEachMonth = New System.Windows.Forms.TextBox()
        Me.lbpayment = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtMonthSaving = New System.Windows.Forms.TextBox()
        Me.btnEnter = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtYearSaving = New System.Windows.Forms.TextBox()
        Me.PayAdditionPrincipleDate = New System.Windows.Forms.DateTimePicker()
        Me.chkAllMonths = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtInterestSaving = New System.Windows.Forms.TextBox()
        Me.txtPayAdditionPrinciple = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtInterestOnly = New System.Windows.Forms.TextBox()
        Me.txtTotalAmountPaidOff = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtOtherPerMonth = New System.Windows.Forms.TextBox()
        Me.txtHomeInsPerMonth = New System.Windows.Forms.TextBox()
        Me.txtPropertyTaxPerMonth = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TxtOther = New System.Windows.Forms.TextBox()
        Me.txtHomeInsurance = New System.Windows.Forms.TextBox()
        Me.txtPropertyTax = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.LivingExpenseDatagridview = New System.Windows.Forms.DataGridView()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtMortgagePayment = New System.Windows.Forms.TextBox()
        Me.lbPayment2 = New System.Windows.Forms.Label()
        Me.txtTotalLivingExpense = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtMoneyLeftOver = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.comboxDownpayment = New System.Windows.Forms.ComboBox()
        Me.txtloanTerm = New System.Windows.Forms.TextBox()
        Me.txtYears = New System.Windows.Forms.TextBox()
        Me.txtInterestRate = New System.Windows.Forms.TextBox()
        Me.txtLoanAmount = New System.Windows.Forms.TextBox()
        Me.txtLoanToValue = New System.Windows.Forms.TextBox()
        Me.txtHomeValue = New System.Windows.Forms.TextBox()
        Me.txtdate = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtPrinciple = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Table = New System.Windows.Forms.TabPage()
        Me.YearOfEstimateDataGridView = New System.Windows.Forms.DataGridView()
        Me.DescriptionDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AmountDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuyResidentialExpenseBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DescriptionDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.AmountDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuyResidentialExpenseBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.YearOfEstimateBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MonthDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentDateDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrincipleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.InterestAmountDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PaymentIPDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdditionalPrincipleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentUnpaidPrincipleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl2.SuspendLayout()
        Me.BudgetEstimate.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.LivingExpenseDatagridview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Table.SuspendLayout()
        CType(Me.YearOfEstimateDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuyResidentialExpenseBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BuyResidentialExpenseBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YearOfEstimateBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'TabControl2
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl2.Controls.Add(Me.BudgetEstimate)
        Me.TabControl2.Controls.Add(Me.Table)
        Me.TabControl2.Location = New System.Drawing.Point(-2, 1)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(946, 612)
        Me.TabControl2.TabIndex = 22
        'BudgetEstimate
        Me.BudgetEstimate.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BudgetEstimate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BudgetEstimate.Controls.Add(Me.GroupBox7)
        Me.BudgetEstimate.Controls.Add(Me.txtTotalInEachMonth)
        Me.BudgetEstimate.Controls.Add(Me.lbpayment)
        Me.BudgetEstimate.Controls.Add(Me.GroupBox6)
        Me.BudgetEstimate.Controls.Add(Me.GroupBox3)
        Me.BudgetEstimate.Controls.Add(Me.GroupBox2)
        Me.BudgetEstimate.Controls.Add(Me.txtMoneyLeftOver)
        Me.BudgetEstimate.Controls.Add(Me.Label17)
        Me.BudgetEstimate.Controls.Add(Me.GroupBox1)
        Me.BudgetEstimate.Location = New System.Drawing.Point(4, 25)
        Me.BudgetEstimate.Name = "BudgetEstimate"
        Me.BudgetEstimate.Padding = New System.Windows.Forms.Padding(3)
        Me.BudgetEstimate.Size = New System.Drawing.Size(938, 583)
        Me.BudgetEstimate.TabIndex = 0
        Me.BudgetEstimate.Text = "Home Budget Estimate     "
        Me.BudgetEstimate.UseVisualStyleBackColor = True
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.btnDeleteIncome)
        Me.GroupBox7.Controls.Add(Me.DataGridView1)
        Me.GroupBox7.Controls.Add(Me.txtTotalNetIncome)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox7.Location = New System.Drawing.Point(459, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(471, 176)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Monthly Income"
        'btnDeleteIncome
        Me.btnDeleteIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteIncome.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnDeleteIncome.Location = New System.Drawing.Point(6, 149)
        Me.btnDeleteIncome.Name = "btnDeleteIncome"
        Me.btnDeleteIncome.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteIncome.TabIndex = 37
        Me.btnDeleteIncome.Text = "Delete"
        Me.btnDeleteIncome.UseVisualStyleBackColor = True
        'DataGridView1
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DescriptionDataGridViewTextBoxColumn1, Me.AmountDataGridViewTextBoxColumn1})
        Me.DataGridView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.DataGridView1.DataSource = Me.BuyResidentialExpenseBindingSource1
        Me.DataGridView1.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(455, 121)
        Me.DataGridView1.TabIndex = 0
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(108, 26)
        'DeleteToolStripMenuItem
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        'txtTotalNetIncome
        Me.txtTotalNetIncome.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtTotalNetIncome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalNetIncome.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTotalNetIncome.Location = New System.Drawing.Point(345, 146)
        Me.txtTotalNetIncome.Name = "txtTotalNetIncome"
        Me.txtTotalNetIncome.ReadOnly = True
        Me.txtTotalNetIncome.Size = New System.Drawing.Size(116, 20)
        Me.txtTotalNetIncome.TabIndex = 36
        Me.txtTotalNetIncome.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(210, 149)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(129, 13)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Total Monthly Income"
        'txtTotalInEachMonth
        Me.txtTotalInEachMonth.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtTotalInEachMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalInEachMonth.Location = New System.Drawing.Point(304, 548)
        Me.txtTotalInEachMonth.Name = "txtTotalInEachMonth"
        Me.txtTotalInEachMonth.ReadOnly = True
        Me.txtTotalInEachMonth.Size = New System.Drawing.Size(116, 20)
        Me.txtTotalInEachMonth.TabIndex = 6
        Me.txtTotalInEachMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lbpayment
        Me.lbpayment.AutoSize = True
        Me.lbpayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbpayment.Location = New System.Drawing.Point(18, 551)
        Me.lbpayment.Name = "lbpayment"
        Me.lbpayment.Size = New System.Drawing.Size(160, 13)
        Me.lbpayment.TabIndex = 5
        Me.lbpayment.Text = "Total Monthly Payment (PI)"
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.Label24)
        Me.GroupBox6.Controls.Add(Me.txtMonthSaving)
        Me.GroupBox6.Controls.Add(Me.btnEnter)
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.txtYearSaving)
        Me.GroupBox6.Controls.Add(Me.PayAdditionPrincipleDate)
        Me.GroupBox6.Controls.Add(Me.chkAllMonths)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.txtInterestSaving)
        Me.GroupBox6.Controls.Add(Me.txtPayAdditionPrinciple)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.txtInterestOnly)
        Me.GroupBox6.Controls.Add(Me.txtTotalAmountPaidOff)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 235)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(441, 179)
        Me.GroupBox6.TabIndex = 38
        Me.GroupBox6.TabStop = False
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(353, 124)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 13)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "M"
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(280, 124)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(14, 13)
        Me.Label24.TabIndex = 59
        Me.Label24.Text = "Y"
        'txtMonthSaving
        Me.txtMonthSaving.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtMonthSaving.Location = New System.Drawing.Point(300, 121)
        Me.txtMonthSaving.Name = "txtMonthSaving"
        Me.txtMonthSaving.ReadOnly = True
        Me.txtMonthSaving.Size = New System.Drawing.Size(47, 20)
        Me.txtMonthSaving.TabIndex = 58
        Me.txtMonthSaving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'btnEnter
        Me.btnEnter.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEnter.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnEnter.Location = New System.Drawing.Point(270, 147)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.Size = New System.Drawing.Size(75, 23)
        Me.btnEnter.TabIndex = 57
        Me.btnEnter.Text = "Enter"
        Me.btnEnter.UseVisualStyleBackColor = True
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 124)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(191, 13)
        Me.Label23.TabIndex = 56
        Me.Label23.Text = "Years Remain After Additional Payment"
        'txtYearSaving
        Me.txtYearSaving.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtYearSaving.Location = New System.Drawing.Point(229, 121)
        Me.txtYearSaving.Name = "txtYearSaving"
        Me.txtYearSaving.ReadOnly = True
        Me.txtYearSaving.Size = New System.Drawing.Size(45, 20)
        Me.txtYearSaving.TabIndex = 55
        Me.txtYearSaving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'PayAdditionPrincipleDate
        Me.PayAdditionPrincipleDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.PayAdditionPrincipleDate.Location = New System.Drawing.Point(113, 13)
        Me.PayAdditionPrincipleDate.Name = "PayAdditionPrincipleDate"
        Me.PayAdditionPrincipleDate.Size = New System.Drawing.Size(112, 20)
        Me.PayAdditionPrincipleDate.TabIndex = 54
        'chkAllMonths
        Me.chkAllMonths.AutoSize = True
        Me.chkAllMonths.Location = New System.Drawing.Point(351, 15)
        Me.chkAllMonths.Name = "chkAllMonths"
        Me.chkAllMonths.Size = New System.Drawing.Size(75, 17)
        Me.chkAllMonths.TabIndex = 53
        Me.chkAllMonths.Text = "All Months"
        Me.chkAllMonths.UseVisualStyleBackColor = True
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(196, 13)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "Interest Saving After Additional Payment"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 13)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "Additional Payment"
        'txtInterestSaving
        Me.txtInterestSaving.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtInterestSaving.Location = New System.Drawing.Point(229, 95)
        Me.txtInterestSaving.Name = "txtInterestSaving"
        Me.txtInterestSaving.ReadOnly = True
        Me.txtInterestSaving.Size = New System.Drawing.Size(116, 20)
        Me.txtInterestSaving.TabIndex = 50
        Me.txtInterestSaving.Tag = "Saving"
        Me.txtInterestSaving.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtPayAdditionPrinciple
        Me.txtPayAdditionPrinciple.Location = New System.Drawing.Point(231, 13)
        Me.txtPayAdditionPrinciple.Name = "txtPayAdditionPrinciple"
        Me.txtPayAdditionPrinciple.Size = New System.Drawing.Size(116, 20)
        Me.txtPayAdditionPrinciple.TabIndex = 49
        Me.txtPayAdditionPrinciple.Tag = "Pay Addition to Principle"
        Me.txtPayAdditionPrinciple.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(93, 13)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Total Interest Paid"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 46)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 13)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "Total Amount  Paid"
        'txtInterestOnly
        Me.txtInterestOnly.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtInterestOnly.Location = New System.Drawing.Point(229, 69)
        Me.txtInterestOnly.Name = "txtInterestOnly"
        Me.txtInterestOnly.ReadOnly = True
        Me.txtInterestOnly.Size = New System.Drawing.Size(116, 20)
        Me.txtInterestOnly.TabIndex = 46
        Me.txtInterestOnly.Tag = "Interest Only"
        Me.txtInterestOnly.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtTotalAmountPaidOff
        Me.txtTotalAmountPaidOff.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtTotalAmountPaidOff.Location = New System.Drawing.Point(229, 43)
        Me.txtTotalAmountPaidOff.Name = "txtTotalAmountPaidOff"
        Me.txtTotalAmountPaidOff.ReadOnly = True
        Me.txtTotalAmountPaidOff.Size = New System.Drawing.Size(116, 20)
        Me.txtTotalAmountPaidOff.TabIndex = 45
        Me.txtTotalAmountPaidOff.Tag = "Total Amount After paid off"
        Me.txtTotalAmountPaidOff.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 416)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(441, 126)
        Me.GroupBox3.TabIndex = 37
        Me.GroupBox3.TabStop = False
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 93)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 13)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Other"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 68)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Home Insurance "
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Property Tax "
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.txtOtherPerMonth)
        Me.GroupBox5.Controls.Add(Me.txtHomeInsPerMonth)
        Me.GroupBox5.Controls.Add(Me.txtPropertyTaxPerMonth)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox5.Location = New System.Drawing.Point(283, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(134, 104)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Monthly Esitmate"
        'txtOtherPerMonth
        Me.txtOtherPerMonth.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtOtherPerMonth.Location = New System.Drawing.Point(9, 78)
        Me.txtOtherPerMonth.Name = "txtOtherPerMonth"
        Me.txtOtherPerMonth.ReadOnly = True
        Me.txtOtherPerMonth.Size = New System.Drawing.Size(116, 20)
        Me.txtOtherPerMonth.TabIndex = 2
        Me.txtOtherPerMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtHomeInsPerMonth
        Me.txtHomeInsPerMonth.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtHomeInsPerMonth.Location = New System.Drawing.Point(9, 52)
        Me.txtHomeInsPerMonth.Name = "txtHomeInsPerMonth"
        Me.txtHomeInsPerMonth.ReadOnly = True
        Me.txtHomeInsPerMonth.Size = New System.Drawing.Size(116, 20)
        Me.txtHomeInsPerMonth.TabIndex = 1
        Me.txtHomeInsPerMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtPropertyTaxPerMonth
        Me.txtPropertyTaxPerMonth.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtPropertyTaxPerMonth.Location = New System.Drawing.Point(9, 26)
        Me.txtPropertyTaxPerMonth.Name = "txtPropertyTaxPerMonth"
        Me.txtPropertyTaxPerMonth.ReadOnly = True
        Me.txtPropertyTaxPerMonth.Size = New System.Drawing.Size(116, 20)
        Me.txtPropertyTaxPerMonth.TabIndex = 0
        Me.txtPropertyTaxPerMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GroupBox4
        Me.GroupBox4.Controls.Add(Me.TxtOther)
        Me.GroupBox4.Controls.Add(Me.txtHomeInsurance)
        Me.GroupBox4.Controls.Add(Me.txtPropertyTax)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox4.Location = New System.Drawing.Point(104, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(148, 104)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Yearly Estimate"
        'TxtOther
        Me.TxtOther.Location = New System.Drawing.Point(16, 78)
        Me.TxtOther.Name = "TxtOther"
        Me.TxtOther.Size = New System.Drawing.Size(116, 20)
        Me.TxtOther.TabIndex = 2
        Me.TxtOther.Tag = "Other Per Year"
        Me.TxtOther.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtHomeInsurance
        Me.txtHomeInsurance.Location = New System.Drawing.Point(16, 52)
        Me.txtHomeInsurance.Name = "txtHomeInsurance"
        Me.txtHomeInsurance.Size = New System.Drawing.Size(116, 20)
        Me.txtHomeInsurance.TabIndex = 1
        Me.txtHomeInsurance.Tag = "Home Insurance Per Year"
        Me.txtHomeInsurance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtPropertyTax
        Me.txtPropertyTax.Location = New System.Drawing.Point(16, 26)
        Me.txtPropertyTax.Name = "txtPropertyTax"
        Me.txtPropertyTax.Size = New System.Drawing.Size(116, 20)
        Me.txtPropertyTax.TabIndex = 0
        Me.txtPropertyTax.Tag = "Property Tax Per Year"
        Me.txtPropertyTax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.btnDelete)
        Me.GroupBox2.Controls.Add(Me.LivingExpenseDatagridview)
        Me.GroupBox2.Controls.Add(Me.txtMortgagePayment)
        Me.GroupBox2.Controls.Add(Me.lbPayment2)
        Me.GroupBox2.Controls.Add(Me.txtTotalLivingExpense)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox2.Location = New System.Drawing.Point(459, 188)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(471, 354)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Monthly Expenses"
        'btnDelete
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnDelete.Location = New System.Drawing.Point(6, 327)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        'LivingExpenseDatagridview
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LivingExpenseDatagridview.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.LivingExpenseDatagridview.AutoGenerateColumns = False
        Me.LivingExpenseDatagridview.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.LivingExpenseDatagridview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LivingExpenseDatagridview.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DescriptionDataGridViewTextBoxColumn, Me.AmountDataGridViewTextBoxColumn})
        Me.LivingExpenseDatagridview.ContextMenuStrip = Me.ContextMenuStrip2
        Me.LivingExpenseDatagridview.DataSource = Me.BuyResidentialExpenseBindingSource
        Me.LivingExpenseDatagridview.Location = New System.Drawing.Point(9, 38)
        Me.LivingExpenseDatagridview.Name = "LivingExpenseDatagridview"
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LivingExpenseDatagridview.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.LivingExpenseDatagridview.Size = New System.Drawing.Size(452, 280)
        Me.LivingExpenseDatagridview.TabIndex = 3
        'ContextMenuStrip2
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(108, 26)
        'DeleteToolStripMenuItem1
        Me.DeleteToolStripMenuItem1.Name = "DeleteToolStripMenuItem1"
        Me.DeleteToolStripMenuItem1.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem1.Text = "Delete"
        'txtMortgagePayment
        Me.txtMortgagePayment.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtMortgagePayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMortgagePayment.Location = New System.Drawing.Point(345, 12)
        Me.txtMortgagePayment.Name = "txtMortgagePayment"
        Me.txtMortgagePayment.ReadOnly = True
        Me.txtMortgagePayment.Size = New System.Drawing.Size(116, 20)
        Me.txtMortgagePayment.TabIndex = 2
        Me.txtMortgagePayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'lbPayment2
        Me.lbPayment2.AutoSize = True
        Me.lbPayment2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbPayment2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPayment2.Location = New System.Drawing.Point(6, 19)
        Me.lbPayment2.Name = "lbPayment2"
        Me.lbPayment2.Size = New System.Drawing.Size(109, 13)
        Me.lbPayment2.TabIndex = 1
        Me.lbPayment2.Text = "Morgate Payment (PI)"
        'txtTotalLivingExpense
        Me.txtTotalLivingExpense.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtTotalLivingExpense.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalLivingExpense.Location = New System.Drawing.Point(346, 322)
        Me.txtTotalLivingExpense.Name = "txtTotalLivingExpense"
        Me.txtTotalLivingExpense.ReadOnly = True
        Me.txtTotalLivingExpense.Size = New System.Drawing.Size(116, 20)
        Me.txtTotalLivingExpense.TabIndex = 31
        Me.txtTotalLivingExpense.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(198, 325)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 13)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "Total Monthly Expenses"
        'txtMoneyLeftOver
        Me.txtMoneyLeftOver.BackColor = System.Drawing.Color.LimeGreen
        Me.txtMoneyLeftOver.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoneyLeftOver.Location = New System.Drawing.Point(805, 548)
        Me.txtMoneyLeftOver.Name = "txtMoneyLeftOver"
        Me.txtMoneyLeftOver.ReadOnly = True
        Me.txtMoneyLeftOver.Size = New System.Drawing.Size(116, 20)
        Me.txtMoneyLeftOver.TabIndex = 33
        Me.txtMoneyLeftOver.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(698, 551)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 13)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "Monthly Balance"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.comboxDownpayment)
        Me.GroupBox1.Controls.Add(Me.txtloanTerm)
        Me.GroupBox1.Controls.Add(Me.txtYears)
        Me.GroupBox1.Controls.Add(Me.txtInterestRate)
        Me.GroupBox1.Controls.Add(Me.txtLoanAmount)
        Me.GroupBox1.Controls.Add(Me.txtLoanToValue)
        Me.GroupBox1.Controls.Add(Me.txtHomeValue)
        Me.GroupBox1.Controls.Add(Me.txtdate)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TxtPrinciple)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(441, 230)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        'comboxDownpayment
        Me.comboxDownpayment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboxDownpayment.FormattingEnabled = True
        Me.comboxDownpayment.Items.AddRange(New Object() {"Amount", "Percent"})
        Me.comboxDownpayment.Location = New System.Drawing.Point(113, 70)
        Me.comboxDownpayment.Name = "comboxDownpayment"
        Me.comboxDownpayment.Size = New System.Drawing.Size(112, 21)
        Me.comboxDownpayment.TabIndex = 45
        'txtloanTerm
        Me.txtloanTerm.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtloanTerm.Location = New System.Drawing.Point(229, 175)
        Me.txtloanTerm.Name = "txtloanTerm"
        Me.txtloanTerm.ReadOnly = True
        Me.txtloanTerm.Size = New System.Drawing.Size(116, 20)
        Me.txtloanTerm.TabIndex = 13
        Me.txtloanTerm.Tag = "Loan term ( in months )"
        Me.txtloanTerm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtYears
        Me.txtYears.Location = New System.Drawing.Point(229, 149)
        Me.txtYears.Name = "txtYears"
        Me.txtYears.Size = New System.Drawing.Size(116, 20)
        Me.txtYears.TabIndex = 12
        Me.txtYears.Tag = "Duration (Years) "
        Me.txtYears.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtInterestRate
        Me.txtInterestRate.Location = New System.Drawing.Point(229, 123)
        Me.txtInterestRate.MaxLength = 100
        Me.txtInterestRate.Name = "txtInterestRate"
        Me.txtInterestRate.Size = New System.Drawing.Size(116, 20)
        Me.txtInterestRate.TabIndex = 11
        Me.txtInterestRate.Tag = "Interest rate"
        Me.txtInterestRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtLoanAmount
        Me.txtLoanAmount.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.txtLoanAmount.Location = New System.Drawing.Point(229, 97)
        Me.txtLoanAmount.Name = "txtLoanAmount"
        Me.txtLoanAmount.ReadOnly = True
        Me.txtLoanAmount.Size = New System.Drawing.Size(116, 20)
        Me.txtLoanAmount.TabIndex = 10
        Me.txtLoanAmount.Tag = "Loan Amount"
        Me.txtLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtLoanToValue
        Me.txtLoanToValue.Location = New System.Drawing.Point(229, 71)
        Me.txtLoanToValue.Name = "txtLoanToValue"
        Me.txtLoanToValue.Size = New System.Drawing.Size(116, 20)
        Me.txtLoanToValue.TabIndex = 9
        Me.txtLoanToValue.Tag = "Loan-to-value or present loan"
        Me.txtLoanToValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtHomeValue
        Me.txtHomeValue.Location = New System.Drawing.Point(229, 45)
        Me.txtHomeValue.Name = "txtHomeValue"
        Me.txtHomeValue.Size = New System.Drawing.Size(116, 20)
        Me.txtHomeValue.TabIndex = 8
        Me.txtHomeValue.Tag = "Home's Value"
        Me.txtHomeValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'txtdate
        Me.txtdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtdate.Location = New System.Drawing.Point(229, 19)
        Me.txtdate.Name = "txtdate"
        Me.txtdate.Size = New System.Drawing.Size(116, 20)
        Me.txtdate.TabIndex = 7
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Term in Months "
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Term in Years"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Annual Interest Rate"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Loan Amount"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Down Payment"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Purchase Price"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 204)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(158, 13)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Principal and Interest Per Month"
        'TxtPrinciple
        Me.TxtPrinciple.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.TxtPrinciple.Location = New System.Drawing.Point(229, 201)
        Me.TxtPrinciple.Name = "TxtPrinciple"
        Me.TxtPrinciple.ReadOnly = True
        Me.TxtPrinciple.Size = New System.Drawing.Size(116, 20)
        Me.TxtPrinciple.TabIndex = 44
        Me.TxtPrinciple.Tag = "Principle and interest in each month"
        Me.TxtPrinciple.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Loan Start Date"
        'Table
        Me.Table.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Table.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Table.Controls.Add(Me.YearOfEstimateDataGridView)
        Me.Table.Location = New System.Drawing.Point(4, 25)
        Me.Table.Name = "Table"
        Me.Table.Padding = New System.Windows.Forms.Padding(3)
        Me.Table.Size = New System.Drawing.Size(938, 583)
        Me.Table.TabIndex = 1
        Me.Table.Text = "Amortization Table     "
        Me.Table.UseVisualStyleBackColor = True
        'YearOfEstimateDataGridView
        Me.YearOfEstimateDataGridView.AllowUserToAddRows = False
        Me.YearOfEstimateDataGridView.AllowUserToDeleteRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.YearOfEstimateDataGridView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.YearOfEstimateDataGridView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.YearOfEstimateDataGridView.AutoGenerateColumns = False
        Me.YearOfEstimateDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.YearOfEstimateDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.YearOfEstimateDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MonthDataGridViewTextBoxColumn, Me.PaymentDateDataGridViewTextBoxColumn, Me.PrincipleDataGridViewTextBoxColumn, Me.InterestAmountDataGridViewTextBoxColumn, Me.PaymentIPDataGridViewTextBoxColumn, Me.AdditionalPrincipleDataGridViewTextBoxColumn, Me.CurrentUnpaidPrincipleDataGridViewTextBoxColumn})
        Me.YearOfEstimateDataGridView.DataSource = Me.YearOfEstimateBindingSource
        Me.YearOfEstimateDataGridView.Location = New System.Drawing.Point(6, 6)
        Me.YearOfEstimateDataGridView.Name = "YearOfEstimateDataGridView"
        Me.YearOfEstimateDataGridView.Size = New System.Drawing.Size(924, 569)
        Me.YearOfEstimateDataGridView.TabIndex = 0
        'DescriptionDataGridViewTextBoxColumn1
        Me.DescriptionDataGridViewTextBoxColumn1.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn1.FillWeight = 123.9669!
        Me.DescriptionDataGridViewTextBoxColumn1.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn1.Items.AddRange(New Object() {"My Income", "My spouse Income", "Other"})
        Me.DescriptionDataGridViewTextBoxColumn1.Name = "DescriptionDataGridViewTextBoxColumn1"
        Me.DescriptionDataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescriptionDataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        'AmountDataGridViewTextBoxColumn1
        Me.AmountDataGridViewTextBoxColumn1.DataPropertyName = "Amount"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.AmountDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.AmountDataGridViewTextBoxColumn1.FillWeight = 76.03305!
        Me.AmountDataGridViewTextBoxColumn1.HeaderText = "Amount"
        Me.AmountDataGridViewTextBoxColumn1.Name = "AmountDataGridViewTextBoxColumn1"
        'BuyResidentialExpenseBindingSource1
        Me.BuyResidentialExpenseBindingSource1.DataSource = GetType(HomeEstimate.BuyResidentialExpense)
        'DescriptionDataGridViewTextBoxColumn
        Me.DescriptionDataGridViewTextBoxColumn.DataPropertyName = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.FillWeight = 124.7401!
        Me.DescriptionDataGridViewTextBoxColumn.HeaderText = "Description"
        Me.DescriptionDataGridViewTextBoxColumn.Items.AddRange(New Object() {"Utilities and Nature Gas Payment", "City Water Payment", "Home Phone Payment", "Home Supplies Expenses", "Mobile/Cell Phone Payment", "Cable TV Payment", "Internet Payment", "Food Expenses", "Family Clothing Expenses", "Auto Payment", "Auto Insurance Payment", "Auto Gas Expenses", "Life Insurance Payment", "Credit Card Payment", "Student Loan Payment", "Vacation Expenses", "Other "})
        Me.DescriptionDataGridViewTextBoxColumn.Name = "DescriptionDataGridViewTextBoxColumn"
        Me.DescriptionDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DescriptionDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        'AmountDataGridViewTextBoxColumn
        Me.AmountDataGridViewTextBoxColumn.DataPropertyName = "Amount"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.AmountDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.AmountDataGridViewTextBoxColumn.FillWeight = 75.25988!
        Me.AmountDataGridViewTextBoxColumn.HeaderText = "Amount"
        Me.AmountDataGridViewTextBoxColumn.Name = "AmountDataGridViewTextBoxColumn"
        'BuyResidentialExpenseBindingSource
        Me.BuyResidentialExpenseBindingSource.DataSource = GetType(HomeEstimate.BuyResidentialExpense)
        'YearOfEstimateBindingSource
        Me.YearOfEstimateBindingSource.DataSource = GetType(HomeEstimate.YearOfEstimate)
        'MonthDataGridViewTextBoxColumn
        Me.MonthDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.MonthDataGridViewTextBoxColumn.DataPropertyName = "Month"
        Me.MonthDataGridViewTextBoxColumn.FillWeight = 63.18957!
        Me.MonthDataGridViewTextBoxColumn.Frozen = True
        Me.MonthDataGridViewTextBoxColumn.HeaderText = "Month"
        Me.MonthDataGridViewTextBoxColumn.Name = "MonthDataGridViewTextBoxColumn"
        Me.MonthDataGridViewTextBoxColumn.ReadOnly = True
        Me.MonthDataGridViewTextBoxColumn.Width = 90
        'PaymentDateDataGridViewTextBoxColumn
        Me.PaymentDateDataGridViewTextBoxColumn.DataPropertyName = "PaymentDate"
        Me.PaymentDateDataGridViewTextBoxColumn.FillWeight = 73.17892!
        Me.PaymentDateDataGridViewTextBoxColumn.HeaderText = "Due Date"
        Me.PaymentDateDataGridViewTextBoxColumn.Name = "PaymentDateDataGridViewTextBoxColumn"
        Me.PaymentDateDataGridViewTextBoxColumn.ReadOnly = True
        'PrincipleDataGridViewTextBoxColumn
        Me.PrincipleDataGridViewTextBoxColumn.DataPropertyName = "Principle"
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.PrincipleDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.PrincipleDataGridViewTextBoxColumn.FillWeight = 120.2324!
        Me.PrincipleDataGridViewTextBoxColumn.HeaderText = "Principal"
        Me.PrincipleDataGridViewTextBoxColumn.Name = "PrincipleDataGridViewTextBoxColumn"
        Me.PrincipleDataGridViewTextBoxColumn.ReadOnly = True
        'InterestAmountDataGridViewTextBoxColumn
        Me.InterestAmountDataGridViewTextBoxColumn.DataPropertyName = "InterestAmount"
        DataGridViewCellStyle13.Format = "N2"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.InterestAmountDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me.InterestAmountDataGridViewTextBoxColumn.FillWeight = 115.8273!
        Me.InterestAmountDataGridViewTextBoxColumn.HeaderText = "Interest"
        Me.InterestAmountDataGridViewTextBoxColumn.Name = "InterestAmountDataGridViewTextBoxColumn"
        Me.InterestAmountDataGridViewTextBoxColumn.ReadOnly = True
        'PaymentIPDataGridViewTextBoxColumn
        Me.PaymentIPDataGridViewTextBoxColumn.DataPropertyName = "PaymentIP"
        DataGridViewCellStyle3.Format = "n2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.PaymentIPDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.PaymentIPDataGridViewTextBoxColumn.FillWeight = 112.1292!
        Me.PaymentIPDataGridViewTextBoxColumn.HeaderText = "Payment = P&I"
        Me.PaymentIPDataGridViewTextBoxColumn.Name = "PaymentIPDataGridViewTextBoxColumn"
        Me.PaymentIPDataGridViewTextBoxColumn.ReadOnly = True
        'AdditionalPrincipleDataGridViewTextBoxColumn
        Me.AdditionalPrincipleDataGridViewTextBoxColumn.DataPropertyName = "AdditionalPrinciple"
        DataGridViewCellStyle7.Format = "n2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.AdditionalPrincipleDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.AdditionalPrincipleDataGridViewTextBoxColumn.FillWeight = 109.0245!
        Me.AdditionalPrincipleDataGridViewTextBoxColumn.HeaderText = "Additional Payment"
        Me.AdditionalPrincipleDataGridViewTextBoxColumn.Name = "AdditionalPrincipleDataGridViewTextBoxColumn"
        'CurrentUnpaidPrincipleDataGridViewTextBoxColumn
        Me.CurrentUnpaidPrincipleDataGridViewTextBoxColumn.DataPropertyName = "CurrentUnpaidPrinciple"
        DataGridViewCellStyle8.Format = "n2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.CurrentUnpaidPrincipleDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.CurrentUnpaidPrincipleDataGridViewTextBoxColumn.FillWeight = 106.4181!
        Me.CurrentUnpaidPrincipleDataGridViewTextBoxColumn.HeaderText = "Balance"
        Me.CurrentUnpaidPrincipleDataGridViewTextBoxColumn.Name = "CurrentUnpaidPrincipleDataGridViewTextBoxColumn"
        Me.CurrentUnpaidPrincipleDataGridViewTextBoxColumn.ReadOnly = True
        'HomeBudgetUserControl
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl2)
        Me.Name = "HomeBudgetUserControl"
        Me.Size = New System.Drawing.Size(947, 612)
        Me.TabControl2.ResumeLayout(False)
        Me.BudgetEstimate.ResumeLayout(False)
        Me.BudgetEstimate.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.LivingExpenseDatagridview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Table.ResumeLayout(False)
        CType(Me.YearOfEstimateDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuyResidentialExpenseBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BuyResidentialExpenseBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YearOfEstimateBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents BudgetEstimate As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteIncome As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTotalNetIncome As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotalInEachMonth As System.Windows.Forms.TextBox
    Friend WithEvents lbpayment As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtMonthSaving As System.Windows.Forms.TextBox
    Friend WithEvents btnEnter As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtYearSaving As System.Windows.Forms.TextBox
    Friend WithEvents PayAdditionPrincipleDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkAllMonths As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtInterestSaving As System.Windows.Forms.TextBox
    Friend WithEvents txtPayAdditionPrinciple As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtInterestOnly As System.Windows.Forms.TextBox
    Friend WithEvents txtTotalAmountPaidOff As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOtherPerMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtHomeInsPerMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtPropertyTaxPerMonth As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtOther As System.Windows.Forms.TextBox
    Friend WithEvents txtHomeInsurance As System.Windows.Forms.TextBox
    Friend WithEvents txtPropertyTax As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents LivingExpenseDatagridview As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtMortgagePayment As System.Windows.Forms.TextBox
    Friend WithEvents lbPayment2 As System.Windows.Forms.Label
    Friend WithEvents txtTotalLivingExpense As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMoneyLeftOver As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents comboxDownpayment As System.Windows.Forms.ComboBox
    Friend WithEvents txtloanTerm As System.Windows.Forms.TextBox
    Friend WithEvents txtYears As System.Windows.Forms.TextBox
    Friend WithEvents txtInterestRate As System.Windows.Forms.TextBox
    Friend WithEvents txtLoanAmount As System.Windows.Forms.TextBox
    Friend WithEvents txtLoanToValue As System.Windows.Forms.TextBox
    Friend WithEvents txtHomeValue As System.Windows.Forms.TextBox
    Friend WithEvents txtdate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtPrinciple As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Table As System.Windows.Forms.TabPage
    Friend WithEvents YearOfEstimateDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DescriptionDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AmountDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuyResidentialExpenseBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents DescriptionDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AmountDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuyResidentialExpenseBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents YearOfEstimateBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MonthDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentDateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrincipleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InterestAmountDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PaymentIPDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AdditionalPrincipleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentUnpaidPrincipleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
