<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class accountmanager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(accountmanager))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.btn_deleteaccount = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txt_email = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txt_lastname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txt_firstname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txt_password = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txt_username = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.lbl_email = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_lastname = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_firstname = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_password = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_username = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.lbl_currency = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txt_currency = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.txt_currency)
        Me.KryptonPanel.Controls.Add(Me.lbl_currency)
        Me.KryptonPanel.Controls.Add(Me.btn_deleteaccount)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton1)
        Me.KryptonPanel.Controls.Add(Me.txt_email)
        Me.KryptonPanel.Controls.Add(Me.txt_lastname)
        Me.KryptonPanel.Controls.Add(Me.txt_firstname)
        Me.KryptonPanel.Controls.Add(Me.txt_password)
        Me.KryptonPanel.Controls.Add(Me.txt_username)
        Me.KryptonPanel.Controls.Add(Me.lbl_email)
        Me.KryptonPanel.Controls.Add(Me.lbl_lastname)
        Me.KryptonPanel.Controls.Add(Me.lbl_firstname)
        Me.KryptonPanel.Controls.Add(Me.lbl_password)
        Me.KryptonPanel.Controls.Add(Me.lbl_username)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(270, 288)
        Me.KryptonPanel.TabIndex = 0
        '
        'btn_deleteaccount
        '
        Me.btn_deleteaccount.Location = New System.Drawing.Point(44, 249)
        Me.btn_deleteaccount.Name = "btn_deleteaccount"
        Me.btn_deleteaccount.Size = New System.Drawing.Size(165, 25)
        Me.btn_deleteaccount.TabIndex = 11
        Me.btn_deleteaccount.Values.Image = CType(resources.GetObject("btn_deleteaccount.Values.Image"), System.Drawing.Image)
        Me.btn_deleteaccount.Values.Text = "Delete Account"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(26, 218)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(198, 25)
        Me.KryptonButton1.TabIndex = 10
        Me.KryptonButton1.Values.Text = "Update Account Information"
        '
        'txt_email
        '
        Me.txt_email.Location = New System.Drawing.Point(57, 160)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(207, 20)
        Me.txt_email.TabIndex = 9
        '
        'txt_lastname
        '
        Me.txt_lastname.Location = New System.Drawing.Point(81, 103)
        Me.txt_lastname.Name = "txt_lastname"
        Me.txt_lastname.Size = New System.Drawing.Size(183, 20)
        Me.txt_lastname.TabIndex = 8
        '
        'txt_firstname
        '
        Me.txt_firstname.Location = New System.Drawing.Point(81, 78)
        Me.txt_firstname.Name = "txt_firstname"
        Me.txt_firstname.Size = New System.Drawing.Size(183, 20)
        Me.txt_firstname.TabIndex = 7
        '
        'txt_password
        '
        Me.txt_password.Location = New System.Drawing.Point(81, 37)
        Me.txt_password.Name = "txt_password"
        Me.txt_password.Size = New System.Drawing.Size(183, 20)
        Me.txt_password.TabIndex = 6
        '
        'txt_username
        '
        Me.txt_username.Enabled = False
        Me.txt_username.Location = New System.Drawing.Point(81, 12)
        Me.txt_username.Name = "txt_username"
        Me.txt_username.Size = New System.Drawing.Size(183, 20)
        Me.txt_username.TabIndex = 5
        '
        'lbl_email
        '
        Me.lbl_email.Location = New System.Drawing.Point(12, 160)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.Size = New System.Drawing.Size(42, 20)
        Me.lbl_email.TabIndex = 4
        Me.lbl_email.Values.Text = "Email: "
        '
        'lbl_lastname
        '
        Me.lbl_lastname.Location = New System.Drawing.Point(12, 103)
        Me.lbl_lastname.Name = "lbl_lastname"
        Me.lbl_lastname.Size = New System.Drawing.Size(71, 20)
        Me.lbl_lastname.TabIndex = 3
        Me.lbl_lastname.Values.Text = "Last Name: "
        '
        'lbl_firstname
        '
        Me.lbl_firstname.Location = New System.Drawing.Point(12, 78)
        Me.lbl_firstname.Name = "lbl_firstname"
        Me.lbl_firstname.Size = New System.Drawing.Size(72, 20)
        Me.lbl_firstname.TabIndex = 2
        Me.lbl_firstname.Values.Text = "First Name: "
        '
        'lbl_password
        '
        Me.lbl_password.Location = New System.Drawing.Point(12, 37)
        Me.lbl_password.Name = "lbl_password"
        Me.lbl_password.Size = New System.Drawing.Size(65, 20)
        Me.lbl_password.TabIndex = 1
        Me.lbl_password.Values.Text = "Password: "
        '
        'lbl_username
        '
        Me.lbl_username.Location = New System.Drawing.Point(12, 12)
        Me.lbl_username.Name = "lbl_username"
        Me.lbl_username.Size = New System.Drawing.Size(68, 20)
        Me.lbl_username.TabIndex = 0
        Me.lbl_username.Values.Text = "Username: "
        '
        'lbl_currency
        '
        Me.lbl_currency.Location = New System.Drawing.Point(12, 186)
        Me.lbl_currency.Name = "lbl_currency"
        Me.lbl_currency.Size = New System.Drawing.Size(106, 20)
        Me.lbl_currency.TabIndex = 12
        Me.lbl_currency.Values.Text = "Currency Symbol:"
        '
        'txt_currency
        '
        Me.txt_currency.Location = New System.Drawing.Point(109, 186)
        Me.txt_currency.Name = "txt_currency"
        Me.txt_currency.Size = New System.Drawing.Size(155, 20)
        Me.txt_currency.TabIndex = 13
        '
        'accountmanager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 288)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "accountmanager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Income Tracker Account Manager"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents txt_email As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_lastname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_firstname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_password As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_username As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_email As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_lastname As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_firstname As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_password As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_username As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents btn_deleteaccount As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txt_currency As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents lbl_currency As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
