''' <summary>
''' Drives the login and register windows as a user would, on a UI thread from Ui.Run, against the
''' test database that Db builds, and checks the messages each path shows through MessageBoxes.
''' Users come from Db.NewUser, which writes a Users row with password pw, so each test has a name
''' of its own. Raise calls a control's protected On... method by reflection to stand in for a key
''' press or a link click. The first test instead starts the whole application and lets a timer act
''' as the user until the last window closes.
''' </summary>
Public Class LoginTests
    ''' <summary>
    ''' Looks the protected handler up on the control's runtime type with the NonPublic and Instance
    ''' flags and invokes it with the given arguments, so the control's events fire as for real
    ''' input without any keys or mouse.
    ''' </summary>
    Private Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal args As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {args})
    End Sub

    <Fact>
    Public Sub StartOpensLoginAndLivesOnUntilTheLastWindowCloses()
        Dim user As String = NewUser()
        Ui.Run(Sub()
                   Dim seen As New List(Of String)
                   Dim driver As New Timer With {.Interval = 100}
                   AddHandler driver.Tick, Sub()
                                               Dim open As List(Of Form) = OpenForms()
                                               Dim loginWindow As login = open.OfType(Of login).FirstOrDefault()
                                               Dim main As Form1 = open.OfType(Of Form1).FirstOrDefault()
                                               ' Acts only when login is the sole open form, so
                                               ' never while a message box is up, and only once per
                                               ' title, so a login still open on the next tick is
                                               ' not submitted again.
                                               If loginWindow IsNot Nothing AndAlso loginWindow.Visible AndAlso open.Count = 1 AndAlso Not seen.Contains(loginWindow.Text) Then
                                                   seen.Add(loginWindow.Text)
                                                   loginWindow.txt_username.Text = user
                                                   loginWindow.txt_password.Text = "pw"
                                                   loginWindow.btn_login.PerformClick()
                                               ElseIf main IsNot Nothing AndAlso loginWindow Is Nothing Then
                                                   ' Login has closed and the main window stayed open.
                                                   ' The timer is stopped before closing so no later
                                                   ' tick records again, and closing this last window
                                                   ' ends Run.
                                                   seen.Add("main window open after login closed")
                                                   driver.Stop()
                                                   main.Close()
                                               End If
                                           End Sub
                   Using boxes As New MessageBoxes()
                       driver.Start()
                       Call New Income_Tracker.My.MyApplication().Run({})
                       Assert.Contains("Launcher could not be found.", boxes.Shown)
                   End Using
                   ' Exactly these two entries: one login and one close of the main window. A
                   ' repeated login, or a login that stayed open, would change the list.
                   Assert.Equal({"Income Tracker Login", "main window open after login closed"}, seen)
                   Assert.Empty(OpenForms())
               End Sub)
    End Sub

    <Fact>
    Public Sub RightPasswordWithEnterOpensMainWindowAndKeepsUserName()
        Dim user As String = NewUser()
        Ui.Run(Sub()
                   Using boxes As New MessageBoxes()
                       Dim window As login = Forms.login
                       window.Show()
                       window.txt_password.Text = "pw"
                       window.txt_username.Text = user
                       Raise(window.txt_username, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
                       Assert.False(IsOpen(window))
                       Assert.True(IsOpen(Forms.Form1))
                       Assert.Equal(user, Settings.Username)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongPasswordAndUnknownUserGiveTheirMessages()
        Dim user As String = NewUser()
        Ui.Run(Sub()
                   Using boxes As New MessageBoxes()
                       Dim window As login = Forms.login
                       window.Show()
                       ' Drops any message shown while login loaded, so only the two failures are
                       ' compared.
                       boxes.Shown.Clear()
                       window.txt_username.Text = user
                       window.txt_password.Text = "wrong"
                       Raise(window.txt_password, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
                       window.txt_username.Text = "nobody" & user
                       window.btn_login.PerformClick()
                       ' The wrong password (sent by Enter in the password box) and the unknown
                       ' user (sent by the button) give messages that differ only in capitals,
                       ' which tells the two paths apart. Login stays open after both.
                       Assert.Equal({"Incorrect Username or Password!", "Incorrect username or password!"}, boxes.Shown)
                       Assert.True(IsOpen(window))
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Opens register through the link on login by raising LinkClicked with the label's first link.
    ''' Returns the default register instance, the one the program's handler shows.
    ''' </summary>
    Private Shared Function OpenRegister() As register
        Dim window As login = Forms.login
        window.Show()
        Raise(window.lbl_register, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(window.lbl_register.Links(0)))
        Return Forms.register
    End Function

    ''' <summary>
    ''' Fills every register field; only the confirmation varies, so passing anything but secret
    ''' makes the two passwords differ.
    ''' </summary>
    Private Shared Sub Fill(ByVal window As register, ByVal user As String, ByVal confirm As String)
        window.txt_username.Text = user
        window.txt_password.Text = "secret"
        window.txt_passwordconfirm.Text = confirm
        window.txt_firstname.Text = "Bo"
        window.txt_lastname.Text = "Ek"
        window.txt_email.Text = "bo@example.org"
        window.txt_currency.Text = "€"
    End Sub

    <Fact>
    Public Sub RegisterWritesTheUsersRowOnceThePasswordsMatch()
        ' The name is made here rather than by NewUser, so no Users row exists for it until
        ' register writes one.
        Dim user As String = "r" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Ui.Run(Sub()
                   Using boxes As New MessageBoxes()
                       Dim window As register = OpenRegister()
                       Assert.True(window.Visible)
                       Fill(window, user, "other")
                       window.btn_register.PerformClick()
                       Assert.Empty(Rows("SELECT * FROM Users WHERE Username = @0", user))
                       Fill(window, user, "secret")
                       window.btn_register.PerformClick()
                       Assert.False(IsOpen(window))
                       ' Only the last two messages are compared, because loading login or
                       ' register may show others first: the mismatch, then the success.
                       Assert.Equal({"The same password must be entered twice!", "Account Creation Successful!"}, boxes.Shown.Skip(boxes.Shown.Count - 2))
                   End Using
               End Sub)
        ' Read back once the UI thread has ended: the row holds exactly what was typed, including
        ' the euro sign as currency.
        Dim row As Object() = Rows("SELECT Username, Password, FirstName, LastName, Email, Currency FROM Users WHERE Username = @0", user).Single()
        Assert.Equal(New Object() {user, "secret", "Bo", "Ek", "bo@example.org", "€"}, row)
    End Sub

    <Fact>
    Public Sub RegisterRefusesATakenUserName()
        ' NewUser has already written this name, so register must refuse it and leave the single
        ' existing row.
        Dim user As String = NewUser()
        Ui.Run(Sub()
                   Using boxes As New MessageBoxes()
                       Dim window As register = OpenRegister()
                       Fill(window, user, "secret")
                       window.btn_register.PerformClick()
                       Assert.Equal("Username Already Exists!", boxes.Shown.Last())
                   End Using
               End Sub)
        Assert.Single(Rows("SELECT * FROM Users WHERE Username = @0", user))
    End Sub
End Class
