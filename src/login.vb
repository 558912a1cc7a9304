''' <summary>
''' A login window that checks a typed username and password against the Users table in MySQL. On
''' load, it first makes sure it was started through the launcher, then compares a downloaded
''' version file with lbl_version. The login button, or Enter in either text box, calls login(). A
''' match saves the username to My.Settings, opens Form1 and closes this form. A version mismatch
''' shows lbl_update, and clicking it calls startupdate, which downloads and runs an updater and
''' then ends the process.
''' </summary>
Public Class login
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub btn_login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_login.Click
        login()
    End Sub
    Sub login()
        Try
            Dim conn As New MySql.Data.MySqlClient.MySqlConnection(ConnectionData.connsettings)
            Dim da As MySql.Data.MySqlClient.MySqlDataAdapter
            Dim dr As MySql.Data.MySqlClient.MySqlDataReader
            Dim query As String
            query = "SELECT * From Users WHERE Username=@username"
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
            da = New MySql.Data.MySqlClient.MySqlDataAdapter
            cmd.Connection = conn
            cmd.CommandText = query
            ' The username is bound as the @username parameter, so the typed text is sent as a
            ' value rather than spliced into the SQL.
            cmd.Parameters.AddWithValue("@username", txt_username.Text)
            da.SelectCommand = cmd
            conn.Open()
            dr = cmd.ExecuteReader
            ' When no row matches, the message shows once and the loop below reads nothing.
            If Not dr.HasRows Then
                MsgBox("Incorrect username or password!")
            End If
            While dr.Read
                ' Columns are read by position, so index 1 must hold the username and index 2 the
                ' password; reordering the table's columns changes what is compared.
                If dr.Item(1).ToString = txt_username.Text Then
                    If dr.Item(2).ToString = txt_password.Text Then
                        My.Settings.Username = txt_username.Text
                        Form1.Show()
                        Me.Close()
                    Else
                        MsgBox("Incorrect Username or Password!")
                    End If
                Else
                    MsgBox("Incorrect Username or Password!")
                End If
            End While
            dr.Close()
            conn.Close()
        Catch ex As Exception
            MsgBox("Error: " + ex.Message)
        End Try

    End Sub

    Private Sub txt_password_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_password.KeyPress
        ' Enter in the password box logs in just like the button.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            login()
        End If
    End Sub

    Private Sub txt_password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_password.TextChanged

    End Sub

    Private Sub txt_username_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_username.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            login()
        End If
    End Sub

    Private Sub login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' checkforlauncher runs first because it can end the process, and then the update check
        ' never runs.
        checkforlauncher()
        checkforupdate()
    End Sub
    Sub checkforlauncher()
        Try
            ' Command() returns the whole argument string, so only an exact "launcher" argument
            ' skips starting the launcher.
            If Command() = "launcher" Then
            Else
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "/Income Tracker Launcher.exe") Then
                    ' After the launcher starts, End terminates this process at once, so the login
                    ' form is never shown.
                    Process.Start(My.Application.Info.DirectoryPath + "/Income Tracker Launcher.exe")
                    End
                Else
                    MsgBox("Launcher could not be found.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub checkforupdate()
        Dim streader As System.IO.StreamReader
        Dim ver As String
        Try
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "/version.txt") Then
                ' DownloadFile throws if the target already exists, so the old file is deleted and
                ' the method calls itself to take the download branch; Return stops this call from
                ' reading the file again.
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "/version.txt")
                checkforupdate()
                Return
            Else
                My.Computer.Network.DownloadFile("http://downloads.example/IncomeTracker/version.txt", My.Application.Info.DirectoryPath + "/version.txt")
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "/version.txt") Then
                Else

                    ' When the file is still missing after the download, the method calls itself
                    ' to download again.
                    checkforupdate()
                End If
            End If

            streader = New System.IO.StreamReader(My.Application.Info.DirectoryPath + "/version.txt")
            ver = streader.ReadToEnd
            streader.Close()

            ' The whole file is compared to the label, so a file containing "1.2" plus a trailing
            ' newline does not equal a label of "1.2", and the update link is shown.
            If ver = lbl_version.Text Then
                lbl_version.Text = lbl_version.Text
                lbl_update.Visible = False
            Else
                lbl_update.Visible = True
                AddHandler lbl_update.Click, AddressOf startupdate
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub startupdate()
        Try
            ' This uses the same delete-then-call-again pattern as checkforupdate, so DownloadFile
            ' never finds an existing update.exe.
            If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "/update.exe") Then
                My.Computer.FileSystem.DeleteFile(My.Application.Info.DirectoryPath + "/update.exe")
                startupdate()
            Else
                My.Computer.Network.DownloadFile("http://downloads.example/IncomeTracker/update.exe", My.Application.Info.DirectoryPath + "/update.exe")
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "/update.exe") Then
                    Process.Start(My.Application.Info.DirectoryPath + "/update.exe")
                    End
                Else
                    MsgBox("Download of update executable failed!")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub lbl_register_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_register.LinkClicked
        register.Show()
    End Sub
End Class
