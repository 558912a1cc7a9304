<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class editentry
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(editentry))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txt_reason = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbl_reason = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txt_date = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txt_profit = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txt_taxrate = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txt_rawincome = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbl_date = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_profit = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_taxrate = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_rawincome = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.txt_reason)
        Me.KryptonPanel.Controls.Add(Me.lbl_reason)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton1)
        Me.KryptonPanel.Controls.Add(Me.txt_date)
        Me.KryptonPanel.Controls.Add(Me.txt_profit)
        Me.KryptonPanel.Controls.Add(Me.txt_taxrate)
        Me.KryptonPanel.Controls.Add(Me.txt_rawincome)
        Me.KryptonPanel.Controls.Add(Me.lbl_date)
        Me.KryptonPanel.Controls.Add(Me.lbl_profit)
        Me.KryptonPanel.Controls.Add(Me.lbl_taxrate)
        Me.KryptonPanel.Controls.Add(Me.lbl_rawincome)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(298, 275)
        Me.KryptonPanel.TabIndex = 0
        '
        'txt_reason
        '
        Me.txt_reason.Location = New System.Drawing.Point(67, 194)
        Me.txt_reason.Name = "txt_reason"
        Me.txt_reason.Size = New System.Drawing.Size(213, 19)
        Me.txt_reason.TabIndex = 10
        '
        'lbl_reason
        '
        Me.lbl_reason.Location = New System.Drawing.Point(12, 194)
        Me.lbl_reason.Name = "lbl_reason"
        Me.lbl_reason.Size = New System.Drawing.Size(49, 19)
        Me.lbl_reason.TabIndex = 9
        Me.lbl_reason.Values.Text = "Reason: "
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(84, 238)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(116, 25)
        Me.KryptonButton1.TabIndex = 8
        Me.KryptonButton1.Values.Image = CType(resources.GetObject("KryptonButton1.Values.Image"), System.Drawing.Image)
        Me.KryptonButton1.Values.Text = "Submit Changes"
        '
        'txt_date
        '
        Me.txt_date.Location = New System.Drawing.Point(54, 156)
        Me.txt_date.Name = "txt_date"
        Me.txt_date.Size = New System.Drawing.Size(226, 19)
        Me.txt_date.TabIndex = 7
        '
        'txt_profit
        '
        Me.txt_profit.Location = New System.Drawing.Point(58, 107)
        Me.txt_profit.Name = "txt_profit"
        Me.txt_profit.Size = New System.Drawing.Size(222, 19)
        Me.txt_profit.TabIndex = 6
        '
        'txt_taxrate
        '
        Me.txt_taxrate.Location = New System.Drawing.Point(68, 54)
        Me.txt_taxrate.Name = "txt_taxrate"
        Me.txt_taxrate.Size = New System.Drawing.Size(212, 19)
        Me.txt_taxrate.TabIndex = 5
        '
        'txt_rawincome
        '
        Me.txt_rawincome.Location = New System.Drawing.Point(68, 12)
        Me.txt_rawincome.Name = "txt_rawincome"
        Me.txt_rawincome.Size = New System.Drawing.Size(212, 19)
        Me.txt_rawincome.TabIndex = 4
        '
        'lbl_date
        '
        Me.lbl_date.Location = New System.Drawing.Point(12, 156)
        Me.lbl_date.Name = "lbl_date"
        Me.lbl_date.Size = New System.Drawing.Size(36, 19)
        Me.lbl_date.TabIndex = 3
        Me.lbl_date.Values.Text = "Date:"
        '
        'lbl_profit
        '
        Me.lbl_profit.Location = New System.Drawing.Point(12, 107)
        Me.lbl_profit.Name = "lbl_profit"
        Me.lbl_profit.Size = New System.Drawing.Size(40, 19)
        Me.lbl_profit.TabIndex = 2
        Me.lbl_profit.Values.Text = "Profit: "
        '
        'lbl_taxrate
        '
        Me.lbl_taxrate.Location = New System.Drawing.Point(12, 54)
        Me.lbl_taxrate.Name = "lbl_taxrate"
        Me.lbl_taxrate.Size = New System.Drawing.Size(55, 19)
        Me.lbl_taxrate.TabIndex = 1
        Me.lbl_taxrate.Values.Text = "Tax Rate:"
        '
        'lbl_rawincome
        '
        Me.lbl_rawincome.Location = New System.Drawing.Point(12, 12)
        Me.lbl_rawincome.Name = "lbl_rawincome"
        Me.lbl_rawincome.Size = New System.Drawing.Size(50, 19)
        Me.lbl_rawincome.TabIndex = 0
        Me.lbl_rawincome.Values.Text = "Income: "
        '
        'editentry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(298, 275)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "editentry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Entry"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents txt_rawincome As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_date As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_profit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_taxrate As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_rawincome As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txt_date As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_profit As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_taxrate As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_reason As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_reason As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
