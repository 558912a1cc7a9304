<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs a test's body on a thread of its own, as the program's UI thread; the program's
''' default forms (My.Forms) belong to that thread, so each test starts with none open.</summary>
Friend Module Ui
    Public Sub Run(ByVal body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim thread As New System.Threading.Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ExceptionDispatchInfo.Capture(ex)
                                     Finally
                                         For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
                                             form.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        thread.SetApartmentState(System.Threading.ApartmentState.STA)
        thread.Start()
        Assert.True(thread.Join(TimeSpan.FromSeconds(120)), "the test's UI thread did not end")
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>The program's default form instances of this thread (what Form1.Show() uses).</summary>
    Public ReadOnly Property Forms As Income_Tracker.My.MyProject.MyForms
        Get
            Return Income_Tracker.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property Settings As Income_Tracker.My.MySettings
        Get
            Return Income_Tracker.My.MySettings.Default
        End Get
    End Property

    ''' <summary>The open forms; Mono keeps a closed main form in Application.OpenForms, disposed.</summary>
    Public Function OpenForms() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form).Where(Function(f) Not f.IsDisposed).ToList()
    End Function

    Public Function IsOpen(ByVal form As Form) As Boolean
        Return OpenForms().Contains(form)
    End Function

    ''' <summary>Logs in through the login window, as a user would, and returns the main window.</summary>
    Public Function SignIn(ByVal username As String, Optional ByVal password As String = "pw") As Form1
        Dim window As login = Forms.login
        window.Show()
        window.txt_username.Text = username
        window.txt_password.Text = password
        window.btn_login.PerformClick()
        Assert.False(IsOpen(window), "login did not close")
        Return Forms.Form1
    End Function

    ''' <summary>Logs the user in and runs the body with the main window, answering message boxes.</summary>
    Public Sub WithMainWindow(ByVal user As String, ByVal body As Action(Of Form1, MessageBoxes), ParamArray answers As String())
        Run(Sub()
                Using boxes As New MessageBoxes(answers)
                    body(SignIn(user), boxes)
                End Using
            End Sub)
    End Sub
End Module

''' <summary>Answers the message boxes the program shows while it lives, as ../shared/notes.md
''' says: a timer ticking inside the modal loop clicks the given buttons in turn, then the first
''' button of each box that has no such button, and keeps each box's text.</summary>
Friend Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly answers As Queue(Of String)
    Private ReadOnly handled As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 50}

    Public Sub New(ParamArray answers As String())
        Me.answers = New Queue(Of String)(answers)
        timer.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each box As Form In OpenForms()
            If box.GetType().Name <> "MessageBoxForm" OrElse Not handled.Add(box) Then Continue For
            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            Shown.Add(CStr(box.GetType().GetField("msgbox_text", flags).GetValue(box)))
            Dim buttons As Button() = CType(box.GetType().GetField("buttons", flags).GetValue(box), Button())
            Dim named As Func(Of String, Button) = Function(text) buttons.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = text)
            If answers.Count > 0 AndAlso named(answers.Peek()) IsNot Nothing Then
                named(answers.Dequeue()).PerformClick()
            Else
                buttons.First(Function(b) b IsNot Nothing).PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

''' <summary>The test database, made from the program's own schema under another name.</summary>
Friend Module Db
    Private ready As Boolean

    Public Function Open() As MySqlConnection
        If Not ready Then
            Dim schema As String = File.ReadAllText(Path.Combine(RepoRoot(), "src", "schema.sql"))
            Dim builder As New MySqlConnectionStringBuilder(ConnectionData.connsettings)
            Dim name As String = builder.Database
            builder.Database = ""
            Using conn As New MySqlConnection(builder.ConnectionString)
                conn.Open()
                Call New MySqlCommand("DROP DATABASE IF EXISTS `" & name & "`;" & schema.Replace("incometracker_db", name), conn).ExecuteNonQuery()
            End Using
            ready = True
        End If
        Dim connection As New MySqlConnection(ConnectionData.connsettings)
        connection.Open()
        Return connection
    End Function

    Public Function Rows(ByVal sql As String, ParamArray values As Object()) As List(Of Object())
        Using conn As MySqlConnection = Open(), cmd As New MySqlCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@" & i, values(i))
            Next
            Dim result As New List(Of Object())
            Using reader As MySqlDataReader = cmd.ExecuteReader()
                While reader.Read()
                    Dim row(reader.FieldCount - 1) As Object
                    reader.GetValues(row)
                    result.Add(row)
                End While
            End Using
            Return result
        End Using
    End Function

    ''' <summary>Runs the body with the program's connection setting pointed at a port where no
    ''' server listens, as when the database cannot be reached.</summary>
    Public Sub Unreachable(ByVal body As Action)
        Dim setting As String = ConnectionData.connsettings
        ConnectionData.connsettings = "Server=127.0.0.1;Port=1;User ID=nobody;Password=none;Database=none"
        Try
            body()
        Finally
            ConnectionData.connsettings = setting
        End Try
    End Sub

    Public Function TableExists(ByVal name As String) As Boolean
        Return Rows("SELECT 1 FROM information_schema.tables WHERE table_schema = DATABASE() AND table_name = @0", name).Count = 1
    End Function

    ''' <summary>Writes a Users row for a new user with a name of its own and returns the name.</summary>
    Public Function NewUser(Optional ByVal currency As String = "$") As String
        Dim name As String = "u" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Rows("INSERT INTO Users (Username, Password, FirstName, LastName, Email, Currency) VALUES (@0, 'pw', 'Ann', 'Lee', 'ann@example.org', @1)", name, currency)
        Return name
    End Function

    Public Function RepoRoot() As String
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(folder, "src", "schema.sql"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return folder
    End Function
End Module

''' <summary>The program and its stand-ins run as processes under Mono, as the README starts them.</summary>
Friend Module Processes
    Public ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory

    Public Function Mono(ByVal exe As String, ByVal arguments As String) As Process
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim started As Process = Process.Start(info)
        AddHandler started.OutputDataReceived, Sub(s, e) Console.WriteLine(e.Data)
        started.BeginOutputReadLine()
        Return started
    End Function

    Public Sub [Stop](ByVal running As Process)
        If Not running.HasExited Then running.Kill()
    End Sub

    ''' <summary>A folder of its own holding the built program, less the updater.</summary>
    Public Function CopyOfProgram() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "it-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each file As String In Directory.GetFiles(Bin).Where(Function(f) Path.GetFileName(f) <> "update.exe")
            IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
        Next
        Return folder
    End Function

    ''' <summary>Starts the update server stand-in on the port http_proxy names, serving version.txt
    ''' (and the updater stand-in) from a folder of its own.</summary>
    Public Function UpdateServer(ByVal version As String) As Process
        Dim root As String = Path.Combine(Path.GetTempPath(), "us-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(root, "IncomeTracker"))
        IO.File.WriteAllText(Path.Combine(root, "IncomeTracker", "version.txt"), version)
        IO.File.Copy(Path.Combine(Bin, "update.exe"), Path.Combine(root, "IncomeTracker", "update.exe"))
        Dim port As Integer = New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port
        Dim server As Process = Mono(Path.Combine(Bin, "UpdateServer.exe"), port & " """ & root & """")
        For attempt As Integer = 1 To 100
            Try
                Using New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Return server
            Catch ex As Net.Sockets.SocketException
                System.Threading.Thread.Sleep(100)
            End Try
        Next
        Throw New TimeoutException("the update server stand-in did not start")
    End Function

    ''' <summary>The X window ids whose name is the given text (xdotool search).</summary>
    Public Function Windows(ByVal name As String) As String()
        Dim search As Process = Process.Start(New ProcessStartInfo("xdotool", "search --name """ & name & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim ids As String = search.StandardOutput.ReadToEnd()
        search.WaitForExit()
        Return ids.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Public Function WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Integer) As Boolean
        Dim stopwatch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If stopwatch.Elapsed.TotalSeconds > seconds Then Return False
            System.Threading.Thread.Sleep(200)
        Loop
        Return True
    End Function
End Module
