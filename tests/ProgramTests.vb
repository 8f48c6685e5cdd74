' Runs the built program on this display, as its users start it, and drives it with xdotool:
' under Mono each control is an X window named by its text.
Public Class ProgramTests
    Private ReadOnly Folder As String = Path.GetDirectoryName(GetType(frmMain).Assembly.Location)

    Private Function Start(newTxt As String) As Process
        File.WriteAllText(Path.Combine(Folder, "New.txt"), newTxt)
        File.Delete(Path.Combine(Folder, "Settings.txt"))
        Dim info As New ProcessStartInfo("mono", "KennelTracker.exe") With {
            .WorkingDirectory = Folder, .UseShellExecute = False, .RedirectStandardError = True}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    ' Runs xdotool with args; "search --sync" waits for the window, here for 20 s at the most.
    Private Function Xdotool(args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using run = Process.Start(info)
            If Not run.WaitForExit(20000) Then run.Kill()
            Return run.StandardOutput.ReadToEnd().Trim()
        End Using
    End Function

    Private Sub Click(text As String)
        Xdotool("search --sync --name ""^" & text & "$"" mousemove --window %1 5 5 click 1")
    End Sub

    ' The main screen shows the name, and its Exit button ends the whole program cleanly.
    Private Sub AssertMainScreenShowsThenExitEnds(program As Process, name As String)
        Assert.NotEqual("", Xdotool("search --sync --name ""^" & name & "$"""))
        Click("Exit")
        Assert.True(program.WaitForExit(20000), "the program is still running")
        Assert.DoesNotContain("Exception", program.StandardError.ReadToEnd())
        Assert.Equal(0, program.ExitCode)
    End Sub

    <Fact>
    Public Sub FirstStart_TypedNameIsSavedAndShown()
        Dim program = Start("")
        Click("What is your kennel name\?")
        Xdotool("type --delay 20 ""Oak Run""")
        Xdotool("key Return")
        AssertMainScreenShowsThenExitEnds(program, "Oak Run")
        Assert.Equal("Oak Run|" & Environment.NewLine, File.ReadAllText(Path.Combine(Folder, "New.txt")))
    End Sub

    <Fact>
    Public Sub ReturningStart_ShowsTheSavedName()
        AssertMainScreenShowsThenExitEnds(Start("Oak Run|" & Environment.NewLine), "Oak Run")
    End Sub

    <Fact>
    Public Sub ExistingUser_NameInTheComboBoxIsShownNotSaved()
        Dim program = Start("")
        Click("I am not a new user")
        Xdotool("search --sync --name ""^I am a new user$""")
        Xdotool("key shift+Tab")
        Xdotool("type --delay 20 ""Elm Yard""")
        Xdotool("key Return")
        AssertMainScreenShowsThenExitEnds(program, "Elm Yard")
        Assert.Equal("", File.ReadAllText(Path.Combine(Folder, "New.txt")))
    End Sub
End Class
