' Keeps a personal income ledger in a MySQL table named after the logged-in user, and shows it in
' ListView1 with a totals row in ListView2. On load the form makes sure that table exists, reads
' the user's currency symbol from Users, and then fills both lists. Every add, subtract and delete
' writes through its own short-lived connection and then calls populatelistview, so the lists are
' always rebuilt from the database. Each row's ID travels in the ListViewItem Tag, which delete
' and edit use to find the row. Column widths of the two lists are mirrored so the totals line up
' under the first three columns.
Imports MySql.Data.MySqlClient
Public Class Form1
    Public ds As DataSet = New DataSet
    Public da As System.Data.Common.DbDataAdapter

    ''' <summary>
    ''' Probes for the user's table with a SELECT. Any exception is taken to mean the table is
    ''' missing, so the Catch creates it and then calls itself to probe again. The username is
    ''' placed inside backticks with each backtick doubled, so it is read as a single identifier.
    ''' Every column except ID is varchar, which is why the other methods convert amounts with CDbl
    ''' when they read them.
    ''' </summary>
    Public Sub checkandcreatetable()
        Try
            Dim conn As New MySqlConnection(ConnectionData.connsettings)
            Dim str As String = "SELECT * FROM `" & My.Settings.Username.Replace("`", "``") & "`"
            Dim cmd As New MySqlCommand()
            cmd.Connection = conn
            cmd.CommandText = str
            Dim da As New MySqlDataAdapter()
            da.SelectCommand = cmd
            conn.Open()
            Dim dr As MySqlDataReader = cmd.ExecuteReader()
            dr.Close()
            conn.Close()
        Catch ex As Exception
            Try
                Dim conn As New MySqlConnection(ConnectionData.connsettings)
                Dim str As String = "CREATE TABLE `" & My.Settings.Username.Replace("`", "``") & "` (ID int(255) NOT NULL AUTO_INCREMENT, PRIMARY KEY(ID), Income varchar(255), TaxRate varchar(255), Profit varchar(255), Date varchar(255), Reason varchar(255))"
                Dim cmd As New MySqlCommand()
                cmd.Connection = conn
                cmd.CommandText = str
                Dim da As New MySqlDataAdapter()
                da.SelectCommand = cmd
                conn.Open()
                Dim dr As MySqlDataReader = cmd.ExecuteReader()
                dr.Close()
                conn.Close()
                checkandcreatetable()
            Catch ex2 As Exception
                MsgBox("Error :" & ex2.Message)
            End Try
        End Try
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turns off WinForms' cross-thread access check for every control in the process.
        Control.CheckForIllegalCrossThreadCalls = False
        ' The order matters here: the table must exist before populatelistview selects from it,
        ' and the currency must be loaded first because populatelistview prefixes it to each
        ' amount.
        checkandcreatetable()
        findcurrency()
        populatelistview()
    End Sub

    ''' <summary>
    ''' Stores the Currency value of the user's Users row in My.Settings.Currency. If several rows
    ''' match, the last one read wins; if none match, the setting keeps whatever value it already
    ''' had.
    ''' </summary>
    Sub findcurrency()
        Try
            Dim conn As New MySqlConnection(ConnectionData.connsettings)
            Dim str As String = "SELECT Currency FROM Users WHERE Username=@username"
            Dim cmd As New MySqlCommand()
            cmd.Connection = conn
            cmd.CommandText = str
            cmd.Parameters.AddWithValue("@username", My.Settings.Username)
            Dim da As New MySqlDataAdapter()
            da.SelectCommand = cmd
            conn.Open()
            Dim dr As MySqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                My.Settings.Currency = dr.Item(0).ToString()
            End While
            dr.Close()
            conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the table and computes three totals for ListView2. For each row, tax
    ''' is worked out as Income × TaxRate / 100, but profit is taken as stored rather than
    ''' recomputed. If any value fails CDbl, the Catch shows the message; rows already added stay in
    ''' ListView1, and ListView2 is not updated.
    ''' </summary>
    Sub populatelistview()
        Try
            ListView1.Items.Clear()
            Dim conn2 As New MySqlConnection(ConnectionData.connsettings)
            ' Date is varchar, so ORDER BY sorts the stored strings as text, not in calendar
            ' order.
            Dim str2 As String = "SELECT ID, Income, TaxRate, Profit, Date, Reason FROM `" & My.Settings.Username.Replace("`", "``") & "` ORDER BY Date"
            Dim da As New MySqlDataAdapter()
            Dim cmd2 As New MySqlCommand()
            cmd2.Connection = conn2
            cmd2.CommandText = str2
            da.SelectCommand = cmd2
            conn2.Open()
            Dim dr2 As MySqlDataReader = cmd2.ExecuteReader()

            Dim Income As String
            Dim taxRate As String
            Dim PureProfit As String

            ' These ListBoxes are never shown. They only collect per-row values for the totals
            ' loops below.
            Dim Incomes As New ListBox
            Dim taxes As New ListBox
            Dim profits As New ListBox
            Dim item As ListViewItem
            While dr2.Read()

                ListView1.BeginUpdate()
                item = ListView1.Items.Add(My.Settings.Currency & dr2(1).ToString())
                ' The row ID kept here is what deleteselected and editselected use to identify the
                ' database row.
                item.Tag = dr2(0).ToString()
                item.SubItems.Add(dr2(2).ToString() & "%")
                item.SubItems.Add(My.Settings.Currency & dr2(3).ToString())
                item.SubItems.Add(dr2(4).ToString())
                item.SubItems.Add(dr2(5).ToString())
                ListView1.EndUpdate()
                ListView1.Refresh()
                ' Strips the currency symbol in case a stored value contains it. The empty check
                ' is there because Contains("") is always true. For example, with Currency "$" and
                ' a stored value of "$1000", Income becomes "1000".
                If My.Settings.Currency <> "" AndAlso dr2(1).ToString.Contains(My.Settings.Currency) Then
                    Income = dr2(1).ToString.Replace(My.Settings.Currency, "")
                Else
                    Income = dr2(1).ToString
                End If
                If dr2(2).ToString.Contains("%") Then
                    taxRate = dr2(2).ToString.Replace("%", "")
                Else
                    taxRate = dr2(2).ToString
                End If
                If My.Settings.Currency <> "" AndAlso dr2(3).ToString.Contains(My.Settings.Currency) Then
                    PureProfit = dr2(3).ToString.Replace(My.Settings.Currency, "")
                Else
                    PureProfit = dr2(3).ToString
                End If
                Incomes.Items.Add(Income)
                ' Example: Income "1000" and TaxRate "15" give Realpercent 0.15 and MoneyLost 150.
                ' A subtract entry stores Income "0" and TaxRate "0", so it adds nothing to the
                ' tax total.
                Dim Realpercent As Double = CDbl(taxRate) / 100
                Dim MoneyLost As Double = CDbl(Income) * Realpercent
                taxes.Items.Add(MoneyLost.ToString())
                profits.Items.Add(PureProfit)
            End While

            Dim TotalIncome As Double = 0
            Dim element1 As Double
            ' The Double loop variable converts each string item as it is read. Incomes "1000" and
            ' "0" therefore give TotalIncome 1000.
            For Each element1 In Incomes.Items
                TotalIncome += element1
            Next
            Dim TotalTax As Double = 0
            Dim element2 As Double
            For Each element2 In taxes.Items
                TotalTax += element2
            Next
            Dim TotalProfit As Double = 0
            Dim element3 As Double
            For Each element3 In profits.Items
                TotalProfit += element3
            Next
            ListView2.Items.Clear()
            ListView2.BeginUpdate()
            Dim totals As ListViewItem
            ' The single totals row fills three columns (income, tax, profit), which match the
            ' first three columns of ListView1.
            totals = ListView2.Items.Add(My.Settings.Currency & TotalIncome.ToString())
            totals.SubItems.Add(My.Settings.Currency & TotalTax.ToString())
            totals.SubItems.Add(My.Settings.Currency & TotalProfit.ToString())
            ListView2.EndUpdate()
            ListView2.Refresh()

            dr2.Close()
            conn2.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        deleteselected()
    End Sub
    Sub deleteselected()
        ' The confirmation is asked before the selection is checked, so with nothing selected the
        ' user is still asked and then nothing happens.
        Dim result As DialogResult = MessageBox.Show("Are you sure you want to delete the selected entry?", "Delete?", MessageBoxButtons.YesNo)
        If result = Windows.Forms.DialogResult.Yes Then
            If ListView1.SelectedItems Is Nothing OrElse ListView1.SelectedItems.Count = 0 Then
                Return
            Else
                Dim connq2 As New MySqlConnection(ConnectionData.connsettings)
                Try
                    Dim strq2 As String = "DELETE FROM `" & My.Settings.Username.Replace("`", "``") & "` WHERE ID=@id"
                    Dim cmdq2 As New MySqlCommand()
                    cmdq2.Connection = connq2
                    cmdq2.CommandText = strq2
                    ' The Tag holds the ID string set in populatelistview. MySQL converts it when
                    ' it compares the string to the int ID column.
                    cmdq2.Parameters.AddWithValue("@id", ListView1.SelectedItems(0).Tag)
                    Dim daq2 As New MySqlDataAdapter()
                    daq2.SelectCommand = cmdq2

                    connq2.Open()

                    Dim drq2 As MySqlDataReader = cmdq2.ExecuteReader()
                    ' The DELETE has already run when ExecuteReader returns. populatelistview
                    ' opens its own connection, so the reload already leaves out the deleted row.
                    populatelistview()
                    drq2.Close()
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    connq2.Close()
                End Try
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        editselected()
    End Sub
    ''' <summary>
    ''' Copies the selected row's displayed text into editentry before showing it. That text still
    ''' carries the currency prefix and the "%" suffix added for display. With nothing selected,
    ''' SelectedItems is an empty collection rather than Nothing, so SelectedItems(0) throws and the
    ''' Catch shows the prompt.
    ''' </summary>
    Sub editselected()
        Try
            If ListView1.SelectedItems Is Nothing Then
                Return
            Else
                editentry.income = ListView1.SelectedItems(0).Text
                editentry.taxrate = ListView1.SelectedItems(0).SubItems(1).Text
                editentry.profit = ListView1.SelectedItems(0).SubItems(2).Text
                editentry.submissiondate = ListView1.SelectedItems(0).SubItems(3).Text
                editentry.id = CStr(ListView1.SelectedItems(0).Tag)
                editentry.reason = ListView1.SelectedItems(0).SubItems(4).Text
                editentry.Show()
            End If
        Catch ex As Exception
            MsgBox("You must first select an entry!")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors a width change onto ListView2. Setting the width there raises ListView2's own
    ''' ColumnWidthChanged, which calls back with widths already equal; updateColumnWidth then
    ''' returns False, and the echo stops.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        Try
            updateColumnWidth(ListView1, ListView2, e.ColumnIndex)

            If updateColumnWidth(ListView1, ListView2, e.ColumnIndex) Then
            Else
                Debug.WriteLine("Didn't change column Width - No reason to")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the width of one of the first three columns (index 0 to 2) from the changed list to
    ''' the other. It returns True only when the width actually changed. For example, if column 1 is
    ''' dragged to 120 while the other list's column 1 is 100, the other list's column is set to 120
    ''' and the function returns True. Date (3) and Reason (4) have no totals column and are never
    ''' synced.
    ''' </summary>
    Function updateColumnWidth(ByVal changedlistview As ListView, ByVal affectedlistview As ListView, ByVal clmIndex As Integer) As Boolean
        If Not clmIndex >= 4 Then
            If Not clmIndex >= 3 Then 'Then, we might as well start checking
                If changedlistview.Columns(clmIndex).Width = affectedlistview.Columns(clmIndex).Width Then 'Check to see if they're the same first
                    Return False 'Modified listview is the same as the effected listview. No reason to do anything
                Else
                    affectedlistview.Columns(clmIndex).Width = changedlistview.Columns(clmIndex).Width
                    Return True
                End If
            Else
                Return False 'Date value is greater than max value. Don't do anything
            End If
        Else
            Return False 'Reason is greater than max value. Don't do anything.
        End If
    End Function

    Private Sub ListView1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            ' When the selection is cleared, SelectedItems(0) throws and the empty Catch swallows
            ' it, so both buttons keep their previous enabled state.
            If ListView1.SelectedItems(0).Tag = "" Then
                btn_deleteselected.Enabled = False
                btn_editselected.Enabled = False
            Else
                btn_deleteselected.Enabled = True
                btn_editselected.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView2_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView2.ColumnWidthChanged
        Try
            updateColumnWidth(ListView2, ListView1, e.ColumnIndex)

            If updateColumnWidth(ListView2, ListView1, e.ColumnIndex) Then
            Else
                Debug.WriteLine("Didn't change column Width - No reason to")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
    End Sub

    Private Sub btn_add_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        ' All three text fields must be non-empty. The date picker always has a value, so it is
        ' not checked.
        If txt_taxrate.Text = "" Then
            MsgBox("Value cannot be empty!")
            Return
        End If
        If txt_rawincome.Text = "" Then
            MsgBox("Value cannot be empty!")
            Return
        End If
        If txt_addreason.Text = "" Then
            MsgBox("Value cannot be empty!")
            Return
        End If

        Try
            Dim conn As New MySqlConnection(ConnectionData.connsettings)

            'Calculations before SQL insert into database
            Dim taxrate As String
            Dim Realpercent As Double
            Dim MoneyLost As Double
            Dim PureProfit As String
            Dim Income As String
            ' "%" and the currency symbol are stripped before storing, so the table holds plain
            ' numbers. The currency is added back only for display.
            If txt_taxrate.Text.Contains("%") Then
                taxrate = txt_taxrate.Text.Replace("%", "")
            Else
                taxrate = txt_taxrate.Text
            End If
            If My.Settings.Currency <> "" AndAlso txt_rawincome.Text.Contains(My.Settings.Currency) Then
                Income = txt_rawincome.Text.Replace(My.Settings.Currency, "")
            Else
                Income = txt_rawincome.Text
            End If
            Realpercent = CDbl(taxrate) / 100
            MoneyLost = CDbl(Income) * Realpercent
            ' Example: "$1000" at "15%" gives Income "1000", rate 0.15, MoneyLost 150 and
            ' PureProfit "850". The Double result is converted implicitly to a String here.
            PureProfit = CDbl(Income) - MoneyLost
            Dim str As String = "INSERT INTO `" & My.Settings.Username.Replace("`", "``") & "` (Income, TaxRate, Profit, Date, Reason) VALUES (@income, @taxrate, @profit, @date, @reason)"
            Dim cmd As New MySqlCommand()
            cmd.CommandText = str
            cmd.Connection = conn
            cmd.Parameters.AddWithValue("@income", Income)
            cmd.Parameters.AddWithValue("@taxrate", taxrate)
            cmd.Parameters.AddWithValue("@profit", PureProfit)
            ' Keeps the text before the first space of the picker value's string form, which is
            ' the date part without the time under common culture formats.
            cmd.Parameters.AddWithValue("@date", txt_date.Value.ToString().Split(" ")(0))
            cmd.Parameters.AddWithValue("@reason", txt_addreason.Text)
            Dim da As New MySqlDataAdapter()
            da.SelectCommand = cmd
            conn.Open()
            Dim dr As MySqlDataReader = cmd.ExecuteReader()
            dr.Close()
            conn.Close()
            populatelistview()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Records a withdrawal as a row with Income and TaxRate set to '0' and a negative Profit. For
    ''' example, "$40" is stored as Profit "-40", which lowers TotalProfit without changing
    ''' TotalIncome or TotalTax.
    ''' </summary>
    Private Sub btn_subtract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_subtract.Click
        Try
            Dim conne As New MySqlConnection(ConnectionData.connsettings)
            Dim Income As String
            If My.Settings.Currency <> "" AndAlso txt_subtractamount.Text.Contains(My.Settings.Currency) Then
                Income = txt_subtractamount.Text.Replace(My.Settings.Currency, "")
            Else
                Income = txt_subtractamount.Text
            End If
            ' A non-numeric amount makes CDbl throw here, before anything is sent to the database.
            Dim NegativePureProfit As Double = CDbl(Income) * -1
            Dim str As String = "INSERT INTO `" & My.Settings.Username.Replace("`", "``") & "` (Income, TaxRate, Profit, Date, Reason) VALUES ('0','0',@profit, @date, @reason)"
            Dim cmde As New MySqlCommand()
            cmde.CommandText = str
            cmde.Connection = conne
            cmde.Parameters.AddWithValue("@profit", NegativePureProfit.ToString())
            cmde.Parameters.AddWithValue("@date", txt_subtractdate.Value.ToString().Split(" ")(0))
            cmde.Parameters.AddWithValue("@reason", txt_subtractreason.Text.ToString())
            Dim dae As New MySqlDataAdapter()
            dae.SelectCommand = cmde
            conne.Open()
            Dim dre As MySqlDataReader = cmde.ExecuteReader()
            dre.Close()
            conne.Close()
            populatelistview()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btn_manageaccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_manageaccount.Click
        accountmanager.Show()
    End Sub

    Private Sub btn_logout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_logout.Click
        ' The login form is shown first, then the related forms are closed, and this form closes
        ' last.
        login.Show()
        accountmanager.Close()
        editentry.Close()
        Me.Close()
    End Sub

    Private Sub btn_manageincometable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_manageincometable.Click
        incometablemanager.Show()
    End Sub

    Private Sub btn_deleteselected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_deleteselected.Click
        deleteselected()
    End Sub

    Private Sub btn_editselected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_editselected.Click
        editselected()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Goals.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

End Class
