''' <summary>The main window's jobs, from a real login, against the test database.</summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Reads the user's entries from the table named after the user, backquoted because it is used
    ''' as a table name, in insertion order by ID. The tests compare the values with strings such as
    ''' "1000".
    ''' </summary>
    Private Shared Function Entries(ByVal user As String) As List(Of Object())
        Return Rows("SELECT Income, TaxRate, Profit, Reason FROM `" & user & "` ORDER BY ID")
    End Function

    ''' <summary>
    ''' Writes an entry straight into the user's table without going through the window, so
    ''' populatelistview must be called afterwards to show it.
    ''' </summary>
    Private Shared Sub Store(ByVal user As String, ByVal income As String, ByVal rate As String, ByVal profit As String, ByVal day As String, ByVal reason As String)
        Rows("INSERT INTO `" & user & "` (Income, TaxRate, Profit, Date, Reason) VALUES (@0, @1, @2, @3, @4)", income, rate, profit, day, reason)
    End Sub

    ''' <summary>
    ''' Joins each item's cells with spaces, so an entry reads like "€1000 20% €800 2024-02-01
    ''' later" and a totals row like "€0 €0 €0".
    ''' </summary>
    Private Shared Function Texts(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join(" ", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    <Fact>
    Public Sub LoadCreatesTheTableAndListsEntriesByDateWithTheUsersCurrencyAndTotals()
        Dim user As String = NewUser("€")
        WithMainWindow(user, Sub(main, boxes)
            Assert.True(TableExists(user))
            Assert.Equal({"€0 €0 €0"}, Texts(main.ListView2))
            Store(user, "1000", "20", "800", "2024-02-01", "later")
            Store(user, "0", "0", "-50", "2024-01-01", "earlier")
            main.populatelistview()
            Assert.Equal({"€0 0% €-50 2024-01-01 earlier", "€1000 20% €800 2024-02-01 later"}, Texts(main.ListView1))
            Assert.Equal({"€1000 €200 €750"}, Texts(main.ListView2))
        End Sub)
    End Sub

    <Fact>
    Public Sub AddIncomeStoresProfitWithoutCurrencyOrPercentAndRefreshesTotals()
        ' A user may register with no currency symbol at all.
        For Each currency As String In {"$", ""}
            ' Each currency gets its own user and its own UI thread. The typed values carry the
            ' currency and a percent sign, yet the stored row holds bare numbers: 1000 at 20%
            ' gives tax 200 and profit 800.
            Dim user As String = NewUser(currency)
            WithMainWindow(user, Sub(main, boxes)
                ' Selects the navigator's first page before its fields are filled, as a user
                ' would.
                main.KryptonNavigator2.SelectedIndex = 0
                main.txt_rawincome.Text = currency & "1000"
                main.txt_taxrate.Text = "20%"
                main.txt_addreason.Text = "salary"
                main.btn_add.PerformClick()
                Assert.Equal({String.Format("{0}1000 {0}200 {0}800", currency)}, Texts(main.ListView2))
            End Sub)
            Assert.Equal(New Object() {"1000", "20", "800", "salary"}, Entries(user).Single())
        Next
    End Sub

    <Fact>
    Public Sub AddIncomeRefusesAnEmptyRateIncomeOrReason()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            main.KryptonNavigator2.SelectedIndex = 0
            ' Drops messages from login and loading, so only the three refusals are counted.
            boxes.Shown.Clear()
            ' Each pass refills all three fields and then blanks one, so each field's check is
            ' tried alone. None of the three clicks may store a row.
            For Each empty As ComponentFactory.Krypton.Toolkit.KryptonTextBox In {main.txt_taxrate, main.txt_rawincome, main.txt_addreason}
                main.txt_rawincome.Text = "10"
                main.txt_taxrate.Text = "5"
                main.txt_addreason.Text = "tip"
                empty.Text = ""
                main.btn_add.PerformClick()
            Next
            Assert.Equal(Enumerable.Repeat("Value cannot be empty!", 3), boxes.Shown)
        End Sub)
        Assert.Empty(Entries(user))
    End Sub

    <Fact>
    Public Sub SubtractionStoresNegativeProfitAndLowersOnlyTotalProfit()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            ' $50 is stored as a profit of −50 with income and rate 0, so only the profit total
            ' moves. The income and tax totals stay $0; $ is NewUser's default currency.
            main.txt_subtractamount.Text = "$50"
            main.txt_subtractreason.Text = "rent"
            main.btn_subtract.PerformClick()
            Assert.Equal({"$0 $0 $-50"}, Texts(main.ListView2))
        End Sub)
        Assert.Equal(New Object() {"0", "0", "-50", "rent"}, Entries(user).Single())
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedRowOnlyAfterYes()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            Store(user, "10", "0", "10", "2024-01-01", "keep")
            Store(user, "20", "0", "20", "2024-01-02", "drop")
            main.populatelistview()
            ' Entries are listed by date, so item 1 is the drop entry of 2024-01-02.
            main.ListView1.Items(1).Selected = True
            ' MessageBoxes uses the answers in order. No refuses this first confirmation. Yes
            ' confirms the second, whose delete then fails on the unreachable server; its error
            ' box has no Yes button, so its first button is clicked without using an answer. The
            ' last Yes confirms the third delete.
            main.btn_deleteselected.PerformClick()
            Assert.Equal(2, main.ListView1.Items.Count)
            Unreachable(Sub() main.btn_deleteselected.PerformClick())
            Assert.Contains("Unable to connect", boxes.Shown.Last())
            Assert.Equal(2, main.ListView1.Items.Count)
            main.btn_deleteselected.PerformClick()
            Assert.Equal({"$10 0% $10 2024-01-01 keep"}, Texts(main.ListView1))
        End Sub, "No", "Yes", "Yes")
        ' Only keep is left in the table, read after the UI thread has ended.
        Assert.Equal("keep", Entries(user).Single()(3))
    End Sub

    <Fact>
    Public Sub EditEntryRecalculatesProfitAndSubmitStoresTheRow()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            Store(user, "100", "10", "90", "2024-01-01", "old")
            main.populatelistview()
            ' Edit with nothing selected only warns. Once a row is selected, editentry is filled
            ' from it with the currency and percent signs.
            main.ToolStripMenuItem2.PerformClick()
            Assert.Equal("You must first select an entry!", boxes.Shown.Last())
            main.ListView1.Items(0).Selected = True
            main.ToolStripMenuItem2.PerformClick()
            Dim edit As editentry = Forms.editentry
            Assert.True(edit.Visible)
            Assert.Equal({"$100", "10%", "$90", "2024-01-01", "old"}, {edit.txt_rawincome.Text, edit.txt_taxrate.Text, edit.txt_profit.Text, edit.txt_date.Text, edit.txt_reason.Text})
            edit.txt_rawincome.Text = "abc"
            ' Profit follows the income and rate fields as they change. Income that is not a
            ' number shows $ERR.; income 200 at 15 gives 200 − 30 = 170.
            Assert.Equal("$ERR.", edit.txt_profit.Text)
            edit.txt_rawincome.Text = "200"
            edit.txt_taxrate.Text = "15"
            Assert.Equal("$170", edit.txt_profit.Text)
            ' The database refuses a 300-character reason with its Data too long error, and the
            ' editor must stay open.
            edit.txt_reason.Text = New String("x"c, 300)
            edit.KryptonButton1.PerformClick()
            Assert.Contains("Data too long", boxes.Shown.Last())
            Assert.True(IsOpen(edit))
            edit.txt_reason.Text = "new"
            edit.KryptonButton1.PerformClick()
            Assert.False(IsOpen(edit))
            Assert.Equal({"$200 15% $170 2024-01-01 new"}, Texts(main.ListView1))
        End Sub)
        Assert.Equal(New Object() {"200", "15", "170", "new"}, Entries(user).Single())
    End Sub

    <Fact>
    Public Sub ColumnWidthsOfTheFirstThreeColumnsFollowEachOther()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            main.ListView1.Columns(1).Width = 250
            Assert.Equal(250, main.ListView2.Columns(1).Width)
            main.ListView2.Columns(2).Width = 90
            Assert.Equal(90, main.ListView1.Columns(2).Width)
            main.ListView1.Columns(3).Width = 300
            Assert.Equal(3, main.ListView2.Columns.Count)
        End Sub)
    End Sub

    <Fact>
    Public Sub ManageAccountShowsAndUpdatesTheUsersDetails()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            ' The account window is filled from the Users row NewUser wrote. Saving a new email
            ' and currency updates the Currency setting and redraws the totals in £ at once; the
            ' Users row is checked after the UI thread has ended.
            main.btn_manageaccount.PerformClick()
            Dim account As accountmanager = Forms.accountmanager
            Assert.Equal({user, "pw", "Ann", "Lee", "ann@example.org", "$"}, {account.txt_username.Text, account.txt_password.Text, account.txt_firstname.Text, account.txt_lastname.Text, account.txt_email.Text, account.txt_currency.Text})
            account.txt_email.Text = "ann@example.net"
            account.txt_currency.Text = "£"
            account.KryptonButton1.PerformClick()
            Assert.Equal("Account details have been successfully updated!", boxes.Shown.Last())
            Assert.Equal("£", Settings.Currency)
            Assert.Equal({"£0 £0 £0"}, Texts(main.ListView2))
        End Sub)
        Assert.Equal(New Object() {"ann@example.net", "£"}, Rows("SELECT Email, Currency FROM Users WHERE Username = @0", user).Single())
    End Sub

    <Fact>
    Public Sub DeletingTheAccountRemovesTheUsersRowAndTable()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            ' The first delete is confirmed by the first Yes and then fails on the unreachable
            ' server, leaving the Users row. The two public delete steps are then called directly;
            ' afterwards both the row and the user's table are gone.
            main.btn_manageaccount.PerformClick()
            Unreachable(Sub() Forms.accountmanager.btn_deleteaccount.PerformClick())
            Assert.Contains("Unable to connect", boxes.Shown.Last())
            Assert.Single(Rows("SELECT * FROM Users WHERE Username = @0", user))
            Forms.accountmanager.deleteaccountfromlogin()
            Forms.accountmanager.deleteaccounttable()
        End Sub, "Yes", "Yes")
        Assert.Empty(Rows("SELECT * FROM Users WHERE Username = @0", user))
        Assert.False(TableExists(user))
    End Sub

    <Fact>
    Public Sub ClearIncomeTableMakesTheTableAnewAfterYes()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            Store(user, "10", "0", "10", "2024-01-01", "gone")
            main.populatelistview()
            ' Yes confirms the clear. Afterwards the list is empty and the table exists again with
            ' no entries.
            main.btn_manageincometable.PerformClick()
            Forms.incometablemanager.btn_cleartable.PerformClick()
            Assert.Equal("A new data table has been created!", boxes.Shown.Last())
            Assert.Empty(main.ListView1.Items)
        End Sub, "Yes")
        Assert.True(TableExists(user))
        Assert.Empty(Entries(user))
    End Sub

    <Fact>
    Public Sub LogoutShowsLoginAndClosesTheOtherWindows()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            ' Logging out must close every window the main window opened, here the account
            ' manager, and show the default login instance.
            main.btn_manageaccount.PerformClick()
            Dim account As accountmanager = Forms.accountmanager
            main.btn_logout.PerformClick()
            Assert.False(IsOpen(main))
            Assert.False(IsOpen(account))
            Assert.True(Forms.login.Visible)
        End Sub)
    End Sub

    <Fact>
    Public Sub GoalsButtonOpensTheGoalsWindow()
        Dim user As String = NewUser()
        WithMainWindow(user, Sub(main, boxes)
            ' Clicking ToolStripButton1 must show the default Goals instance.
            main.ToolStripButton1.PerformClick()
            Assert.True(Forms.Goals.Visible)
        End Sub)
    End Sub
End Class
