Public Class ConnectionData
    ''' <summary>
    ''' Shared so every form opens its connections with these settings; the environment variable
    ''' INCOME_TRACKER_CONNECTION, where it is set, points them at another server.
    ''' </summary>
    Public Shared connsettings As String = If(Environment.GetEnvironmentVariable("INCOME_TRACKER_CONNECTION"), "Server=203.0.113.10;Port=3306;User ID=YOUR_DB_USER;Password=YOUR_DB_PASSWORD;Database=incometracker_db")
End Class
