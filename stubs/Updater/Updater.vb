' Stand-in for Income Tracker's updater (update.exe), an outside program that can't be had here.
' It only says that it was started: a line on its output and the same line in update.log beside it.
Module Updater
    Sub Main()
        Dim line As String = "Income Tracker updater started at " & DateTime.Now.ToString("s")
        Console.WriteLine(line)
        Dim folder As String = Path.GetDirectoryName(GetType(Updater).Assembly.Location)
        File.AppendAllText(Path.Combine(folder, "update.log"), line & Environment.NewLine)
    End Sub
End Module
