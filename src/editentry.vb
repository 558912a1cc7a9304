' Provides the form for editing one income entry. The caller fills the public fields before
' showing it, and Load copies them into the text boxes. Each edit to income or rate then
' recomputes profit through refreshentries. The save button writes the stored income, rate and
' profit, plus the date and reason text, back to the row with the matching ID and refreshes
' Form1's list.
Imports MySql
Imports MySql.Data.MySqlClient
Public Class editentry
    ''' <summary>
    ''' The caller sets these before the form loads; refreshentries replaces income, taxrate and
    ''' profit with text stripped of the currency symbol and percent sign.
    ''' </summary>
    Public income As String
    Public taxrate As String
    Public submissiondate As String
    Public profit As String
    Public id As String
    Public reason As String
    Private Sub editentry_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        txt_rawincome.Text = income
        txt_profit.Text = profit
        txt_taxrate.Text = taxrate
        txt_date.Text = submissiondate
        txt_reason.Text = reason

    End Sub
    ''' <summary>
    ''' Setting the text boxes in Load also raises these events, so profit is recomputed as soon as
    ''' the form opens.
    ''' </summary>
    Private Sub txt_rawincome_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_rawincome.TextChanged
        refreshentries()
    End Sub
    Private Sub txt_taxrate_TextChanged(sender As Object, e As System.EventArgs) Handles txt_taxrate.TextChanged

        refreshentries()

    End Sub
    Private Sub KryptonButton1_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton1.Click
        Dim conn As New MySqlConnection(ConnectionData.connsettings)
        Dim reader As MySqlDataReader
        Dim query As String
        ' The table name comes from the Username setting, with backticks doubled so it stays one
        ' quoted identifier; all values go in as parameters.
        query = "UPDATE `" + My.Settings.Username.Replace("`", "``") + "` SET Income=@income, TaxRate=@taxrate, Profit=@profit, Date=@date, Reason=@reason WHERE ID=@id"
        Dim comm As New MySqlCommand()
        comm.CommandText = query
        ' A field that was never set is sent as an empty string.
        comm.Parameters.AddWithValue("@income", If(income, ""))
        comm.Parameters.AddWithValue("@taxrate", If(taxrate, ""))
        comm.Parameters.AddWithValue("@profit", If(profit, ""))
        comm.Parameters.AddWithValue("@date", If(txt_date.Text, ""))
        comm.Parameters.AddWithValue("@reason", If(txt_reason.Text, ""))
        comm.Parameters.AddWithValue("@id", If(id, ""))
        comm.Connection = conn
        Dim adap As New MySqlDataAdapter
        adap.SelectCommand = comm
        Try
            conn.Open()
            reader = comm.ExecuteReader
            Me.Close()
            ' The list is repopulated after the update so it shows the saved values.
            Form1.populatelistview()
            reader.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            conn.Close()
        End Try

    End Sub

    Private Sub KryptonButton2_Click(sender As System.Object, e As System.EventArgs)
        refreshentries()
    End Sub
    Public Sub refreshentries()
        Dim lastincome As String = income, lasttaxrate As String = taxrate
        Try
            ' With an empty rate or income, nothing is recomputed and the stored values stay as
            ' they were.
            If (txt_taxrate.Text = "") Then
            ElseIf (txt_rawincome.Text = "") Then

            Else

                If (txt_taxrate.Text.Contains("%")) Then
                    taxrate = txt_taxrate.Text.Replace("%", "")
                Else
                    taxrate = txt_taxrate.Text
                End If

                ' The empty-currency check matters because String.Replace throws when the search
                ' string is empty.
                If My.Settings.Currency <> "" AndAlso txt_rawincome.Text.Contains(My.Settings.Currency) Then
                    income = txt_rawincome.Text.Replace(My.Settings.Currency, "")
                Else
                    income = txt_rawincome.Text
                End If

                Dim Realpercent As Double
                Dim MoneyLost As Double
                ' Text converts to Double implicitly; non-numeric input throws and lands in the
                ' Catch, which puts back the income and rate that go with the profit. Example:
                ' income 200, rate 15 gives 200 - 30 = 170.
                Realpercent = taxrate / 100
                MoneyLost = income * Realpercent
                txt_profit.Text = My.Settings.Currency & (income - MoneyLost)

                ' The symbol added for display is stripped again so profit stores a plain number.
                If My.Settings.Currency <> "" AndAlso txt_profit.Text.Contains(My.Settings.Currency) Then
                    profit = txt_profit.Text.Replace(My.Settings.Currency, "")
                Else
                    profit = txt_profit.Text
                End If

            End If
        Catch ex As Exception
            income = lastincome
            taxrate = lasttaxrate
            txt_profit.Text = My.Settings.Currency + "ERR."
        End Try
    End Sub
End Class
