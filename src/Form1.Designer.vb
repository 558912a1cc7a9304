<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonSplitContainer1 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
        Me.KryptonSplitContainer2 = New ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Income = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.TaxRate = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Profit = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Datee = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Reason = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.clm_totalincome = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.clm_moneylost = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.clm_totalprofit = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.AddIncome = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.txt_addreason = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lbl_addreason = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btn_add = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txt_rawincome = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txt_taxrate = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.txt_date = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
        Me.lbl_date = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lbl_taxrate = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.lbl_rawincome = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.SubtractIncome = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.txt_subtractreason = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lbl_subtractreason = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.btn_subtract = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.txt_subtractdate = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
        Me.lbl_subtractdate = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.txt_subtractamount = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lbl_subtractamount = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btn_manageaccount = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btn_manageincometable = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btn_deleteselected = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btn_editselected = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.btn_logout = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.cmd_deleteentry = New ComponentFactory.Krypton.Toolkit.KryptonCommand
        Me.KryptonPalette1 = New ComponentFactory.Krypton.Toolkit.KryptonPalette(Me.components)
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPage1.SuspendLayout()
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer1.Panel1.SuspendLayout()
        Me.KryptonSplitContainer1.Panel2.SuspendLayout()
        Me.KryptonSplitContainer1.SuspendLayout()
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonSplitContainer2.Panel1.SuspendLayout()
        Me.KryptonSplitContainer2.Panel2.SuspendLayout()
        Me.KryptonSplitContainer2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator2.SuspendLayout()
        CType(Me.AddIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddIncome.SuspendLayout()
        CType(Me.SubtractIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SubtractIncome.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 534)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(837, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.KryptonPanel1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(837, 509)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(837, 534)
        Me.ToolStripContainer1.TabIndex = 2
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(837, 509)
        Me.KryptonPanel1.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.SelectedIndex = 0
        Me.KryptonNavigator1.Size = New System.Drawing.Size(837, 509)
        Me.KryptonNavigator1.TabIndex = 0
        Me.KryptonNavigator1.Text = "KryptonNavigator1"
        '
        'KryptonPage1
        '
        Me.KryptonPage1.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.KryptonPage1.Controls.Add(Me.KryptonSplitContainer1)
        Me.KryptonPage1.Flags = 65534
        Me.KryptonPage1.LastVisibleSet = True
        Me.KryptonPage1.MinimumSize = New System.Drawing.Size(50, 50)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(835, 482)
        Me.KryptonPage1.Text = "View Entries"
        Me.KryptonPage1.ToolTipTitle = "Page ToolTip"
        Me.KryptonPage1.UniqueName = "4EBDBA1A554546CD52875F39CBE06AFE"
        '
        'KryptonSplitContainer1
        '
        Me.KryptonSplitContainer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer1.Name = "KryptonSplitContainer1"
        Me.KryptonSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer1.Panel1
        '
        Me.KryptonSplitContainer1.Panel1.Controls.Add(Me.KryptonSplitContainer2)
        '
        'KryptonSplitContainer1.Panel2
        '
        Me.KryptonSplitContainer1.Panel2.Controls.Add(Me.KryptonGroupBox1)
        Me.KryptonSplitContainer1.Size = New System.Drawing.Size(835, 482)
        Me.KryptonSplitContainer1.SplitterDistance = 301
        Me.KryptonSplitContainer1.TabIndex = 2
        '
        'KryptonSplitContainer2
        '
        Me.KryptonSplitContainer2.Cursor = System.Windows.Forms.Cursors.Default
        Me.KryptonSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonSplitContainer2.Name = "KryptonSplitContainer2"
        Me.KryptonSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'KryptonSplitContainer2.Panel1
        '
        Me.KryptonSplitContainer2.Panel1.Controls.Add(Me.ListView1)
        '
        'KryptonSplitContainer2.Panel2
        '
        Me.KryptonSplitContainer2.Panel2.Controls.Add(Me.ListView2)
        Me.KryptonSplitContainer2.Size = New System.Drawing.Size(835, 301)
        Me.KryptonSplitContainer2.SplitterDistance = 226
        Me.KryptonSplitContainer2.TabIndex = 0
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Income, Me.TaxRate, Me.Profit, Me.Datee, Me.Reason})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(835, 226)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'Income
        '
        Me.Income.Text = "Income"
        Me.Income.Width = 151
        '
        'TaxRate
        '
        Me.TaxRate.Text = "Tax Rate"
        Me.TaxRate.Width = 183
        '
        'Profit
        '
        Me.Profit.Text = "Profit"
        Me.Profit.Width = 166
        '
        'Datee
        '
        Me.Datee.Text = "Date"
        Me.Datee.Width = 151
        '
        'Reason
        '
        Me.Reason.Text = "Reason for Change"
        Me.Reason.Width = 146
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripSeparator8, Me.ToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(183, 54)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem2.Text = "Edit Entry"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(179, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem1.Text = "Delete Selected Entry"
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clm_totalincome, Me.clm_moneylost, Me.clm_totalprofit})
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(0, 0)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(835, 70)
        Me.ListView2.TabIndex = 0
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'clm_totalincome
        '
        Me.clm_totalincome.Text = "Total Income"
        Me.clm_totalincome.Width = 152
        '
        'clm_moneylost
        '
        Me.clm_moneylost.Text = "Total Tax Payment"
        Me.clm_moneylost.Width = 183
        '
        'clm_totalprofit
        '
        Me.clm_totalprofit.Text = "Total Profit"
        Me.clm_totalprofit.Width = 167
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(835, 176)
        Me.KryptonGroupBox1.TabIndex = 1
        Me.KryptonGroupBox1.Text = "Add an Entry"
        Me.KryptonGroupBox1.Values.Heading = "Add an Entry"
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.AllowPageReorder = False
        Me.KryptonNavigator2.Bar.BarOrientation = ComponentFactory.Krypton.Toolkit.VisualOrientation.Left
        Me.KryptonNavigator2.Bar.ItemOrientation = ComponentFactory.Krypton.Toolkit.ButtonOrientation.FixedTop
        Me.KryptonNavigator2.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.KryptonNavigator2.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.KryptonNavigator2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.AddIncome, Me.SubtractIncome})
        Me.KryptonNavigator2.SelectedIndex = 1
        Me.KryptonNavigator2.Size = New System.Drawing.Size(831, 152)
        Me.KryptonNavigator2.StateCommon.OverflowButton.Back.Color1 = System.Drawing.Color.Transparent
        Me.KryptonNavigator2.StateCommon.Page.Color1 = System.Drawing.Color.Transparent
        Me.KryptonNavigator2.StateCommon.Page.Color2 = System.Drawing.Color.Transparent
        Me.KryptonNavigator2.StateCommon.Panel.Color1 = System.Drawing.Color.Transparent
        Me.KryptonNavigator2.StateCommon.Panel.Color2 = System.Drawing.Color.Transparent
        Me.KryptonNavigator2.TabIndex = 0
        Me.KryptonNavigator2.Text = "KryptonNavigator2"
        '
        'AddIncome
        '
        Me.AddIncome.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.AddIncome.Controls.Add(Me.txt_addreason)
        Me.AddIncome.Controls.Add(Me.lbl_addreason)
        Me.AddIncome.Controls.Add(Me.btn_add)
        Me.AddIncome.Controls.Add(Me.txt_rawincome)
        Me.AddIncome.Controls.Add(Me.txt_taxrate)
        Me.AddIncome.Controls.Add(Me.txt_date)
        Me.AddIncome.Controls.Add(Me.lbl_date)
        Me.AddIncome.Controls.Add(Me.lbl_taxrate)
        Me.AddIncome.Controls.Add(Me.lbl_rawincome)
        Me.AddIncome.Flags = 65534
        Me.AddIncome.LastVisibleSet = True
        Me.AddIncome.MinimumSize = New System.Drawing.Size(50, 50)
        Me.AddIncome.Name = "AddIncome"
        Me.AddIncome.Size = New System.Drawing.Size(727, 150)
        Me.AddIncome.StateCommon.Page.Color1 = System.Drawing.Color.Transparent
        Me.AddIncome.StateCommon.Page.Color2 = System.Drawing.Color.Transparent
        Me.AddIncome.StateCommon.Panel.Color1 = System.Drawing.Color.Transparent
        Me.AddIncome.StateCommon.Panel.Color2 = System.Drawing.Color.Transparent
        Me.AddIncome.Text = "Add Income"
        Me.AddIncome.TextDescription = "Add Income to your Income Tracker Database"
        Me.AddIncome.TextTitle = "Add Income"
        Me.AddIncome.ToolTipTitle = "Page ToolTip"
        Me.AddIncome.UniqueName = "7484394B54EC4ADA958131C0762F1B23"
        '
        'txt_addreason
        '
        Me.txt_addreason.Location = New System.Drawing.Point(69, 81)
        Me.txt_addreason.Name = "txt_addreason"
        Me.txt_addreason.Size = New System.Drawing.Size(216, 20)
        Me.txt_addreason.TabIndex = 20
        '
        'lbl_addreason
        '
        Me.lbl_addreason.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl_addreason.Location = New System.Drawing.Point(14, 81)
        Me.lbl_addreason.Name = "lbl_addreason"
        Me.lbl_addreason.Size = New System.Drawing.Size(53, 20)
        Me.lbl_addreason.TabIndex = 19
        Me.lbl_addreason.Values.Text = "Reason: "
        '
        'btn_add
        '
        Me.btn_add.Location = New System.Drawing.Point(462, 56)
        Me.btn_add.Name = "btn_add"
        Me.btn_add.Size = New System.Drawing.Size(155, 25)
        Me.btn_add.TabIndex = 17
        Me.btn_add.Values.Image = CType(resources.GetObject("btn_add.Values.Image"), System.Drawing.Image)
        Me.btn_add.Values.Text = "Add Income"
        '
        'txt_rawincome
        '
        Me.txt_rawincome.Location = New System.Drawing.Point(149, 13)
        Me.txt_rawincome.Name = "txt_rawincome"
        Me.txt_rawincome.Size = New System.Drawing.Size(136, 20)
        Me.txt_rawincome.TabIndex = 12
        '
        'txt_taxrate
        '
        Me.txt_taxrate.Location = New System.Drawing.Point(75, 38)
        Me.txt_taxrate.Name = "txt_taxrate"
        Me.txt_taxrate.Size = New System.Drawing.Size(210, 20)
        Me.txt_taxrate.TabIndex = 13
        '
        'txt_date
        '
        Me.txt_date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_date.Location = New System.Drawing.Point(445, 12)
        Me.txt_date.Name = "txt_date"
        Me.txt_date.Size = New System.Drawing.Size(193, 21)
        Me.txt_date.TabIndex = 15
        '
        'lbl_date
        '
        Me.lbl_date.Location = New System.Drawing.Point(403, 12)
        Me.lbl_date.Name = "lbl_date"
        Me.lbl_date.Size = New System.Drawing.Size(39, 20)
        Me.lbl_date.TabIndex = 18
        Me.lbl_date.Values.Text = "Date:"
        '
        'lbl_taxrate
        '
        Me.lbl_taxrate.Location = New System.Drawing.Point(14, 38)
        Me.lbl_taxrate.Name = "lbl_taxrate"
        Me.lbl_taxrate.Size = New System.Drawing.Size(59, 20)
        Me.lbl_taxrate.TabIndex = 16
        Me.lbl_taxrate.Values.Text = "Tax Rate: "
        '
        'lbl_rawincome
        '
        Me.lbl_rawincome.Location = New System.Drawing.Point(14, 13)
        Me.lbl_rawincome.Name = "lbl_rawincome"
        Me.lbl_rawincome.Size = New System.Drawing.Size(140, 20)
        Me.lbl_rawincome.TabIndex = 14
        Me.lbl_rawincome.Values.Text = "Income before taxation: "
        '
        'SubtractIncome
        '
        Me.SubtractIncome.AutoHiddenSlideSize = New System.Drawing.Size(200, 200)
        Me.SubtractIncome.Controls.Add(Me.txt_subtractreason)
        Me.SubtractIncome.Controls.Add(Me.lbl_subtractreason)
        Me.SubtractIncome.Controls.Add(Me.btn_subtract)
        Me.SubtractIncome.Controls.Add(Me.txt_subtractdate)
        Me.SubtractIncome.Controls.Add(Me.lbl_subtractdate)
        Me.SubtractIncome.Controls.Add(Me.txt_subtractamount)
        Me.SubtractIncome.Controls.Add(Me.lbl_subtractamount)
        Me.SubtractIncome.Flags = 65534
        Me.SubtractIncome.LastVisibleSet = True
        Me.SubtractIncome.MinimumSize = New System.Drawing.Size(50, 50)
        Me.SubtractIncome.Name = "SubtractIncome"
        Me.SubtractIncome.Size = New System.Drawing.Size(721, 150)
        Me.SubtractIncome.Text = "Subtract Income"
        Me.SubtractIncome.TextDescription = "Subtract Income from your Income Tracker database"
        Me.SubtractIncome.TextTitle = "Subtract Income"
        Me.SubtractIncome.ToolTipTitle = "Page ToolTip"
        Me.SubtractIncome.UniqueName = "479D86010319416FA6B3B06EC7DFC911"
        '
        'txt_subtractreason
        '
        Me.txt_subtractreason.Location = New System.Drawing.Point(69, 64)
        Me.txt_subtractreason.Name = "txt_subtractreason"
        Me.txt_subtractreason.Size = New System.Drawing.Size(228, 20)
        Me.txt_subtractreason.TabIndex = 6
        '
        'lbl_subtractreason
        '
        Me.lbl_subtractreason.Location = New System.Drawing.Point(14, 64)
        Me.lbl_subtractreason.Name = "lbl_subtractreason"
        Me.lbl_subtractreason.Size = New System.Drawing.Size(53, 20)
        Me.lbl_subtractreason.TabIndex = 5
        Me.lbl_subtractreason.Values.Text = "Reason: "
        '
        'btn_subtract
        '
        Me.btn_subtract.Location = New System.Drawing.Point(539, 110)
        Me.btn_subtract.Name = "btn_subtract"
        Me.btn_subtract.Size = New System.Drawing.Size(173, 25)
        Me.btn_subtract.TabIndex = 4
        Me.btn_subtract.Values.Image = CType(resources.GetObject("btn_subtract.Values.Image"), System.Drawing.Image)
        Me.btn_subtract.Values.Text = "Add Subtraction Entry"
        '
        'txt_subtractdate
        '
        Me.txt_subtractdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txt_subtractdate.Location = New System.Drawing.Point(56, 38)
        Me.txt_subtractdate.Name = "txt_subtractdate"
        Me.txt_subtractdate.Size = New System.Drawing.Size(241, 21)
        Me.txt_subtractdate.TabIndex = 3
        '
        'lbl_subtractdate
        '
        Me.lbl_subtractdate.Location = New System.Drawing.Point(14, 38)
        Me.lbl_subtractdate.Name = "lbl_subtractdate"
        Me.lbl_subtractdate.Size = New System.Drawing.Size(39, 20)
        Me.lbl_subtractdate.TabIndex = 2
        Me.lbl_subtractdate.Values.Text = "Date: "
        '
        'txt_subtractamount
        '
        Me.txt_subtractamount.Location = New System.Drawing.Point(185, 13)
        Me.txt_subtractamount.Name = "txt_subtractamount"
        Me.txt_subtractamount.Size = New System.Drawing.Size(156, 20)
        Me.txt_subtractamount.TabIndex = 1
        '
        'lbl_subtractamount
        '
        Me.lbl_subtractamount.Location = New System.Drawing.Point(14, 12)
        Me.lbl_subtractamount.Name = "lbl_subtractamount"
        Me.lbl_subtractamount.Size = New System.Drawing.Size(179, 20)
        Me.lbl_subtractamount.TabIndex = 0
        Me.lbl_subtractamount.Values.Text = "Amount of Income to Subtract: "
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btn_manageaccount, Me.ToolStripSeparator1, Me.btn_manageincometable, Me.ToolStripSeparator2, Me.btn_deleteselected, Me.ToolStripSeparator3, Me.btn_editselected, Me.ToolStripSeparator4, Me.btn_logout, Me.ToolStripSeparator5, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(625, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'btn_manageaccount
        '
        Me.btn_manageaccount.Image = CType(resources.GetObject("btn_manageaccount.Image"), System.Drawing.Image)
        Me.btn_manageaccount.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_manageaccount.Name = "btn_manageaccount"
        Me.btn_manageaccount.Size = New System.Drawing.Size(118, 22)
        Me.btn_manageaccount.Text = "Manage Account"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btn_manageincometable
        '
        Me.btn_manageincometable.Image = CType(resources.GetObject("btn_manageincometable.Image"), System.Drawing.Image)
        Me.btn_manageincometable.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_manageincometable.Name = "btn_manageincometable"
        Me.btn_manageincometable.Size = New System.Drawing.Size(145, 22)
        Me.btn_manageincometable.Text = "Manage Income Table"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btn_deleteselected
        '
        Me.btn_deleteselected.Image = CType(resources.GetObject("btn_deleteselected.Image"), System.Drawing.Image)
        Me.btn_deleteselected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_deleteselected.Name = "btn_deleteselected"
        Me.btn_deleteselected.Size = New System.Drawing.Size(137, 22)
        Me.btn_deleteselected.Text = "Delete Selected Entry"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btn_editselected
        '
        Me.btn_editselected.Image = CType(resources.GetObject("btn_editselected.Image"), System.Drawing.Image)
        Me.btn_editselected.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_editselected.Name = "btn_editselected"
        Me.btn_editselected.Size = New System.Drawing.Size(124, 22)
        Me.btn_editselected.Text = "Edit Selected Entry"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'btn_logout
        '
        Me.btn_logout.Image = CType(resources.GetObject("btn_logout.Image"), System.Drawing.Image)
        Me.btn_logout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btn_logout.Name = "btn_logout"
        Me.btn_logout.Size = New System.Drawing.Size(65, 22)
        Me.btn_logout.Text = "Logout"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator5.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(56, 22)
        Me.ToolStripButton1.Text = "Goals"
        Me.ToolStripButton1.Visible = False
        '
        'KryptonManager1
        '
        '
        'cmd_deleteentry
        '
        Me.cmd_deleteentry.Text = "Delete Entry"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(411, 17)
        Me.ToolStripStatusLabel1.Text = "Copyright 2011 - LanraBex - All Rights Reserved.  http://lanrabex.com"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 556)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Income Tracker"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        CType(Me.KryptonPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPage1.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel1.ResumeLayout(False)
        Me.KryptonSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer1.ResumeLayout(False)
        Me.KryptonSplitContainer2.Panel1.ResumeLayout(False)
        Me.KryptonSplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.KryptonSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonSplitContainer2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.KryptonNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator2.ResumeLayout(False)
        CType(Me.AddIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddIncome.ResumeLayout(False)
        Me.AddIncome.PerformLayout()
        CType(Me.SubtractIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SubtractIncome.ResumeLayout(False)
        Me.SubtractIncome.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonGroupBox1 As ComponentFactory.Krypton.Toolkit.KryptonGroupBox
    Friend WithEvents KryptonSplitContainer1 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents cmd_deleteentry As ComponentFactory.Krypton.Toolkit.KryptonCommand
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KryptonPalette1 As ComponentFactory.Krypton.Toolkit.KryptonPalette
    Friend WithEvents KryptonSplitContainer2 As ComponentFactory.Krypton.Toolkit.KryptonSplitContainer
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Income As System.Windows.Forms.ColumnHeader
    Friend WithEvents TaxRate As System.Windows.Forms.ColumnHeader
    Friend WithEvents Profit As System.Windows.Forms.ColumnHeader
    Friend WithEvents Datee As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents clm_totalincome As System.Windows.Forms.ColumnHeader
    Friend WithEvents clm_moneylost As System.Windows.Forms.ColumnHeader
    Friend WithEvents clm_totalprofit As System.Windows.Forms.ColumnHeader
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents AddIncome As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents btn_add As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txt_rawincome As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_taxrate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_date As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents lbl_date As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_taxrate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_rawincome As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents SubtractIncome As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents btn_subtract As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txt_subtractdate As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents lbl_subtractdate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txt_subtractamount As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_subtractamount As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_addreason As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_subtractreason As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txt_addreason As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_subtractreason As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Reason As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btn_manageaccount As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_manageincometable As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_deleteselected As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_editselected As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_logout As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel

End Class
