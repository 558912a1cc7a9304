<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class login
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(login))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.lbl_register = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.lbl_update = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_version = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txt_password = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.txt_username = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.btn_login = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.lbl_password = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lbl_username = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.lbl_register)
        Me.KryptonPanel.Controls.Add(Me.lbl_update)
        Me.KryptonPanel.Controls.Add(Me.lbl_version)
        Me.KryptonPanel.Controls.Add(Me.txt_password)
        Me.KryptonPanel.Controls.Add(Me.txt_username)
        Me.KryptonPanel.Controls.Add(Me.btn_login)
        Me.KryptonPanel.Controls.Add(Me.lbl_password)
        Me.KryptonPanel.Controls.Add(Me.lbl_username)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(425, 129)
        Me.KryptonPanel.TabIndex = 0
        '
        'lbl_register
        '
        Me.lbl_register.Location = New System.Drawing.Point(358, 107)
        Me.lbl_register.Name = "lbl_register"
        Me.lbl_register.Size = New System.Drawing.Size(55, 20)
        Me.lbl_register.TabIndex = 7
        Me.lbl_register.Values.Text = "Register"
        '
        'lbl_update
        '
        Me.lbl_update.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.TitlePanel
        Me.lbl_update.Location = New System.Drawing.Point(36, 100)
        Me.lbl_update.Name = "lbl_update"
        Me.lbl_update.Size = New System.Drawing.Size(327, 29)
        Me.lbl_update.TabIndex = 6
        Me.lbl_update.Values.Text = "Click here to update Income Tracker"
        Me.lbl_update.Visible = False
        '
        'lbl_version
        '
        Me.lbl_version.Location = New System.Drawing.Point(3, 107)
        Me.lbl_version.Name = "lbl_version"
        Me.lbl_version.Size = New System.Drawing.Size(36, 20)
        Me.lbl_version.TabIndex = 5
        Me.lbl_version.Values.Text = ".2.1b"
        '
        'txt_password
        '
        Me.txt_password.Location = New System.Drawing.Point(69, 37)
        Me.txt_password.Name = "txt_password"
        Me.txt_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txt_password.Size = New System.Drawing.Size(344, 20)
        Me.txt_password.TabIndex = 4
        Me.txt_password.UseSystemPasswordChar = True
        '
        'txt_username
        '
        Me.txt_username.Location = New System.Drawing.Point(69, 12)
        Me.txt_username.Name = "txt_username"
        Me.txt_username.Size = New System.Drawing.Size(344, 20)
        Me.txt_username.TabIndex = 3
        '
        'btn_login
        '
        Me.btn_login.Location = New System.Drawing.Point(167, 63)
        Me.btn_login.Name = "btn_login"
        Me.btn_login.Size = New System.Drawing.Size(90, 29)
        Me.btn_login.TabIndex = 2
        Me.btn_login.Values.Text = "Login"
        '
        'lbl_password
        '
        Me.lbl_password.Location = New System.Drawing.Point(3, 37)
        Me.lbl_password.Name = "lbl_password"
        Me.lbl_password.Size = New System.Drawing.Size(65, 20)
        Me.lbl_password.TabIndex = 1
        Me.lbl_password.Values.Text = "Password: "
        '
        'lbl_username
        '
        Me.lbl_username.Location = New System.Drawing.Point(3, 12)
        Me.lbl_username.Name = "lbl_username"
        Me.lbl_username.Size = New System.Drawing.Size(68, 20)
        Me.lbl_username.TabIndex = 0
        Me.lbl_username.Values.Text = "Username: "
        '
        'login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 129)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Income Tracker Login"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents txt_password As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents txt_username As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents btn_login As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents lbl_password As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_username As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_version As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_update As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents lbl_register As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
End Class
