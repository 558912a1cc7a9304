Imports MySql.Data.MySqlClient

Public Class register

    ''' <summary>
    ''' Registration goes ahead only when both password boxes hold exactly the same text. Whatever
    ''' string registeraccount returns is then shown in a message box.
    ''' </summary>
    Private Sub btn_register_Click(sender As Object, e As EventArgs) Handles btn_register.Click

        If txt_password.Text = txt_passwordconfirm.Text Then

            MsgBox(registeraccount(), , "Registration Result")

        Else
            MsgBox("The same password must be entered twice!", , "Password Error!")
        End If

    End Sub


    ''' <summary>
    ''' Returns a message to display instead of throwing. The message is a success text, the
    ''' duplicate-username text, or the message of any exception raised during the insert.
    ''' </summary>
    Function registeraccount() As String

        ' The username lookup uses its own connection and finishes before the insert connection is
        ' opened.
        If checkifexists(txt_username.Text) = False Then

            Try

                Dim MyConn As MySqlConnection
                Dim Mycmd As MySqlCommand
                Dim MyReader As MySqlDataReader
                Dim MyDA As MySqlDataAdapter
                Dim sSql As String

                MyConn = New MySqlConnection(ConnectionData.connsettings)

                sSql = "INSERT INTO Users (Username, Password, FirstName, LastName, Email, Currency) VALUES(@username, @password, @firstname, @lastname, @email, @currency)"
                Mycmd = New MySqlCommand
                Mycmd.Connection = MyConn
                Mycmd.CommandText = sSql
                ' Each form value is bound as a named parameter, so the text from the boxes is not
                ' spliced into the SQL.
                Mycmd.Parameters.AddWithValue("@username", txt_username.Text)
                Mycmd.Parameters.AddWithValue("@password", txt_password.Text)
                Mycmd.Parameters.AddWithValue("@firstname", txt_firstname.Text)
                Mycmd.Parameters.AddWithValue("@lastname", txt_lastname.Text)
                Mycmd.Parameters.AddWithValue("@email", txt_email.Text)
                Mycmd.Parameters.AddWithValue("@currency", txt_currency.Text)
                MyDA = New MySqlDataAdapter
                MyDA.SelectCommand = Mycmd

                MyConn.Open()

                ' The INSERT is sent with ExecuteReader, and the reader is closed at once because
                ' the statement returns no rows.
                MyReader = Mycmd.ExecuteReader
                MyReader.Close()
                MyConn.Close()

                ' The form closes before the success text is returned, so the caller's message box
                ' appears after this window is gone.
                Me.Close()

                Return "Account Creation Successful!"
            Catch ex As Exception

                Return ex.Message

            End Try
        Else
            Return "Username Already Exists!"
        End If
    End Function

    ''' <summary>
    ''' Returns True when at least one Users row has the given username.
    ''' </summary>
    Function checkifexists(ByVal username As String) As Boolean

        Try

            Dim MyConn As MySqlConnection
            Dim Mycmd As MySqlCommand
            Dim MyReader As MySqlDataReader
            Dim MyDA As MySqlDataAdapter
            Dim sSql As String

            MyConn = New MySqlConnection(ConnectionData.connsettings)

            sSql = "SELECT * FROM Users WHERE Username=@username"
            Mycmd = New MySqlCommand
            Mycmd.Connection = MyConn
            Mycmd.CommandText = sSql
            Mycmd.Parameters.AddWithValue("@username", username)
            MyDA = New MySqlDataAdapter
            MyDA.SelectCommand = Mycmd

            MyConn.Open()

            MyReader = Mycmd.ExecuteReader

            ' The first Read decides the result: if a row is found, True is returned. If there is
            ' no row, the loop is skipped and the function ends without a Return, which yields the
            ' Boolean default False.
            While MyReader.Read
                If MyReader.HasRows Then

                    MyConn.Close()
                    Return True

                End If
                Return False

            End While

            MyReader.Close()
            MyConn.Close()
        Catch ex As Exception

            ' After an error is shown, the function also ends without a Return and yields False.
            MsgBox(ex.Message)

        End Try
    End Function
End Class
