' Lets the user drop their own MySQL table after a Yes/No confirmation, with the table named after
' the saved Username setting. After the DROP runs, the form calls Form1's checkandcreatetable and
' populatelistview while the connection is still open. Any error is shown in a message box.
Imports MySql.Data.MySqlClient
Public Class incometablemanager
    Public id As String
    Private Sub btn_cleartable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cleartable.Click
        Try
            Dim result As New DialogResult
            result = MessageBox.Show("This action is Irreversible. Are you sure you want to delete your data table?", "Are you sure?", MessageBoxButtons.YesNo)

            If result = Windows.Forms.DialogResult.Yes Then
                Dim myconn As MySqlConnection
                myconn = New MySqlConnection(ConnectionData.connsettings)
                ' Doubling backticks keeps the username inside one quoted identifier, and a
                ' Nothing username falls back through If().
                Dim mysqlquery As String = "DROP TABLE IF EXISTS `" & If(My.Settings.Username, "").Replace("`", "``") & "`;"
                Dim mysqlcmd As MySqlCommand = New MySqlCommand
                mysqlcmd.Connection = myconn
                mysqlcmd.CommandText = mysqlquery
                Dim mysqldata As New MySqlDataAdapter
                mysqldata.SelectCommand = mysqlcmd
                Dim myreader As MySqlDataReader
                myconn.Open()
                ' ExecuteReader runs the DROP, and the reader stays open until after the Form1
                ' calls.
                myreader = mysqlcmd.ExecuteReader()
                Form1.checkandcreatetable()
                MessageBox.Show("A new data table has been created!")
                Form1.populatelistview()
                myreader.Close()
                myconn.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub incometablemanager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadinformation()
    End Sub

    Public Sub loadinformation()


    End Sub
End Class
