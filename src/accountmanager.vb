Imports MySql.Data.MySqlClient

''' <summary>
''' Account settings form: it loads the Users row for the username kept in My.Settings into text
''' boxes, writes edits back by ID, and deletes both the user's own table and the Users row.
''' </summary>
Public Class accountmanager
    ''' <summary>
    ''' Holds the first column of the loaded Users row as text. Only loadaccountdetails sets it, and
    ''' updateaccountdetails uses it in its WHERE clause, so a load must come before any save.
    ''' </summary>
    Public id As String

    Private Sub accountmanager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Loading here fills the text boxes and id before the user can press the save button.
        Me.loadaccountdetails()

    End Sub
    Public Sub loadaccountdetails()

        Try


            Dim connection As New MySqlConnection(ConnectionData.connsettings)
            Dim command As MySqlCommand
            Dim dataAdapter As MySqlDataAdapter
            Dim reader As MySqlDataReader

            ' The reads below go by position 0 to 6, so the mapping to text boxes depends on the
            ' column order of the Users table, not on column names.
            Dim query As String = "SELECT * FROM Users WHERE Username=@username"
            command = New MySqlCommand()
            command.Connection = connection
            command.CommandText = query
            command.Parameters.AddWithValue("@username", My.Settings.Username)
            dataAdapter = New MySqlDataAdapter()
            dataAdapter.SelectCommand = command

            connection.Open()


            reader = command.ExecuteReader

            ' If several rows match, the last one read wins. If none match, the text boxes and id
            ' keep whatever values they already had.
            While reader.Read = True
                Me.id = reader(0).ToString
                txt_username.Text = reader(1).ToString
                txt_password.Text = reader(2).ToString
                txt_firstname.Text = reader(3).ToString
                txt_lastname.Text = reader(4).ToString
                txt_email.Text = reader(5).ToString
                txt_currency.Text = reader(6).ToString
            End While

            reader.Close()

            connection.Close()


        Catch ex As Exception
            Dim result As New DialogResult
            ' Abort closes the form. Retry calls this method again from inside the handler, and
            ' each further failure asks again. Ignore leaves the form open with whatever was
            ' loaded.
            result = MessageBox.Show("Income Tracker encountered a problem when trying to connect to the server, Retry?", "Connection Problem", MessageBoxButtons.AbortRetryIgnore)

            If result = DialogResult.Abort Then
                Me.Close()
            End If

            If result = DialogResult.Retry Then
                Me.loadaccountdetails()
            End If


        End Try
    End Sub

    Public Sub updateaccountdetails()

        Try
            Dim connection As New MySqlConnection(ConnectionData.connsettings)
            Dim command As MySqlCommand
            Dim dataAdapter As MySqlDataAdapter
            Dim reader As MySqlDataReader

            ' Matching on ID rather than Username is what allows the username itself to be
            ' changed.
            Dim query As String = "UPDATE Users SET Username=@username, Password=@password, FirstName=@firstname, LastName=@lastname, Email=@email, Currency=@currency WHERE ID=@id"
            command = New MySqlCommand()
            command.CommandText = query
            command.Connection = connection
            command.Parameters.AddWithValue("@username", Me.txt_username.Text)
            command.Parameters.AddWithValue("@password", Me.txt_password.Text)
            command.Parameters.AddWithValue("@firstname", Me.txt_firstname.Text)
            command.Parameters.AddWithValue("@lastname", Me.txt_lastname.Text)
            command.Parameters.AddWithValue("@email", Me.txt_email.Text)
            command.Parameters.AddWithValue("@currency", Me.txt_currency.Text)
            command.Parameters.AddWithValue("@id", Me.id)
            dataAdapter = New MySqlDataAdapter()
            dataAdapter.SelectCommand = command

            connection.Open()

            ' ExecuteReader runs the UPDATE. The reader returns no rows, so it is closed straight
            ' away.
            reader = command.ExecuteReader
            reader.Close()

            connection.Close()

            MsgBox("Account details have been successfully updated!")

            ' Settings take the new username so that the reload below, and any later delete, find
            ' the renamed row.
            My.Settings.Username = Me.txt_username.Text
            My.Settings.Currency = Me.txt_currency.Text

            ' The reload looks rows up by the username in settings, so it must come after the
            ' settings write.
            Me.loadaccountdetails()

            ' Refreshes the list on the default Form1 instance so it can reflect the changed
            ' details.
            Form1.populatelistview()

        Catch ex As Exception
            ' Any exception lands here with this one message, including one thrown after the
            ' success message has already been shown.
            MsgBox("Either an error connecting to the server has occured, or you are using a disallowed symbol!", MsgBoxStyle.OkOnly, "Income Tracker Error")
        End Try
    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        Me.updateaccountdetails()
    End Sub

    Private Sub btn_deleteaccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_deleteaccount.Click
        Dim result As New DialogResult
        ' Two Yes answers are needed before anything is deleted. Either No returns without
        ' changes.
        result = MessageBox.Show("Are you sure you wish to delete your account?", "Are you sure?", MessageBoxButtons.YesNo)

        If result = DialogResult.Yes Then
            Dim result2 As New DialogResult
            result2 = MessageBox.Show("Are you positive? This is irreversible!", "Are you sure?", MessageBoxButtons.YesNo)

            If result2 = DialogResult.Yes Then
                ' The table goes first, so a failure never leaves a table without its Users row.
                Try
                    Me.deleteaccounttable()
                    Me.deleteaccountfromlogin()

                    ' End stops the whole application straight after both deletions succeed.
                    MessageBox.Show("Income Tracker will now close!")
                    End
                Catch ex As Exception
                    ' If the row delete fails after the table drop succeeded, the table is already
                    ' gone while the Users row remains.
                    MsgBox(ex.Message)
                End Try
            End If
        Else
        End If

    End Sub

    Public Sub deleteaccounttable()
        Dim connection As New MySqlConnection(ConnectionData.connsettings)
        Dim command As MySqlCommand
        Dim dataAdapter As MySqlDataAdapter
        Dim reader As MySqlDataReader

        ' The table name is the username. Backticks are doubled inside the quoted identifier so
        ' the name stays one identifier, e.g. ab`c becomes `ab``c`. IF EXISTS means a missing
        ' table raises no error.
        Dim query As String = "DROP TABLE IF EXISTS `" + Replace(My.Settings.Username, "`", "``") + "`;"
        command = New MySqlCommand()
        command.Connection = connection
        command.CommandText = query
        dataAdapter = New MySqlDataAdapter()
        dataAdapter.SelectCommand = command

        connection.Open()

        reader = command.ExecuteReader
        reader.Close()

        connection.Close()
    End Sub
    Public Sub deleteaccountfromlogin()
        Dim connection As New MySqlConnection(ConnectionData.connsettings)
        Dim command As MySqlCommand
        Dim dataAdapter As MySqlDataAdapter
        Dim reader As MySqlDataReader

        ' Removes every Users row that has the stored username, matching by name rather than by
        ' the loaded id.
        Dim query As String = "DELETE From Users WHERE Username=@username"
        command = New MySqlCommand()
        command.Connection = connection
        command.CommandText = query
        command.Parameters.AddWithValue("@username", My.Settings.Username)
        dataAdapter = New MySqlDataAdapter()
        dataAdapter.SelectCommand = command

        connection.Open()

        reader = command.ExecuteReader
        reader.Close()

        connection.Close()
    End Sub

End Class
