''' <summary>login_Load -> checkforupdate against the update server stand-in.</summary>
Public Class UpdateTests
    ''' <summary>
    ''' Show raises login_Load, and that runs the update check against whatever server is running.
    ''' </summary>
    Private Shared Function LoadLogin() As login
        Dim window As login = Forms.login
        window.Show()
        Return window
    End Function

    <Fact>
    Public Sub UpdateLabelShowsOnlyWhenTheServedVersionDiffers()
        ' A version.txt left from an earlier run, equal to the label, must be replaced.
        File.WriteAllText(Path.Combine(Income_Tracker.My.MyProject.Application.Info.DirectoryPath, "version.txt"), ".2.1b")
        ' ".9.9b" differs from the label ".2.1b" and should show the update label. ".2.1b" equals
        ' it and should keep the label hidden.
        For Each served As String In {".9.9b", ".2.1b"}
            Using server As Process = UpdateServer(served)
                Ui.Run(Sub()
                           ' MessageBoxes records the boxes shown while it is in scope, so the
                           ' load can finish.
                           Using New MessageBoxes()
                               Assert.Equal(served <> ".2.1b", LoadLogin().lbl_update.Visible)
                           End Using
                       End Sub)
                ' Each served version gets its own server, stopped before the next one starts.
                [Stop](server)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub WithoutTheServerTheErrorIsShownAndLoginGoesOn()
        Ui.Run(Sub()
                   Using boxes As New MessageBoxes()
                       Dim window As login = LoadLogin()
                       ' Exactly two boxes are expected, the first being the launcher error; the
                       ' login window stays visible and the update label stays hidden.
                       Assert.Equal(2, boxes.Shown.Count)
                       Assert.Equal("Launcher could not be found.", boxes.Shown(0))
                       Assert.True(window.Visible)
                       Assert.False(window.lbl_update.Visible)
                   End Using
               End Sub)
    End Sub
End Class
