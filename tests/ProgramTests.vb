Imports System.IO
Imports System.Threading
Imports Xunit

''' <summary>
''' The built channel.exe run as a user starts it, with HOME set to a new empty folder so that the
''' default settings apply, against a listener on the default server 127.0.0.1:8765. The window
''' is driven with xdotool and closed with wmctrl, under the tests' display and window manager.
''' </summary>
Public Class ProgramTests

    Private Shared Function NewHome() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    Private Shared Function Run(home As String, Optional arguments As String = "") As Process
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "channel.exe")
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & arguments) With {.UseShellExecute = False}
        info.EnvironmentVariables("HOME") = home
        Return Process.Start(info)
    End Function

    ' Runs a helper program such as xdotool and waits for it; one that hangs is stopped.
    Private Shared Sub Tool(name As String, arguments As String)
        Using helper = Process.Start(New ProcessStartInfo(name, arguments) With {.UseShellExecute = False})
            Dim finished = helper.WaitForExit(20000)
            If Not finished Then helper.Kill()
            Assert.True(finished, name & " " & arguments)
        End Using
    End Sub

    Private Shared Function OpenWindow(home As String) As Process
        Dim program = Run(home)
        Tool("xdotool", "search --sync --onlyvisible --name ""LIRC Channel Changer"" windowactivate --sync")
        Thread.Sleep(1000)
        Return program
    End Function

    ' Closes the window and answers the "Save Before Closing" box with the given keys.
    Private Shared Sub CloseAndAnswer(keys As String)
        Tool("wmctrl", "-c ""LIRC Channel Changer""")
        Thread.Sleep(2000)
        Tool("xdotool", "key " & keys)
    End Sub

    Private Shared Sub WaitForLines(server As Listener, count As Integer)
        Dim waited = 0
        Do While server.Lines.Count < count AndAlso waited < 20000
            Thread.Sleep(100)
            waited += 100
        Loop
    End Sub

    <Fact>
    Public Sub CommandLineChangesChannelAndExits()
        Using server As New Listener(8765)
            Using program = Run(NewHome(), "42")
                Assert.True(program.WaitForExit(30000))
            End Using
            Assert.Equal({"SEND_ONCE MySetTopBox 4 6", "SEND_ONCE MySetTopBox 2 6"}, server.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub NonNumericArgumentShowsSyntaxBoxAndSendsNothing()
        Using server As New Listener(8765)
            Using program = Run(NewHome(), "abc")
                Tool("xdotool", "search --sync --onlyvisible --name ""LIRC Channel Changer""")
                Assert.False(program.HasExited)
                Tool("xdotool", "key Return")
                Assert.True(program.WaitForExit(30000))
            End Using
            Assert.Empty(server.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub TestButtonSendsChannelBoxKeys()
        Using server As New Listener(8765)
            Using program = OpenWindow(NewHome())
                Try
                    ' From the server box, back to the Channel box, replace its value, then Test.
                    Tool("xdotool", "key shift+Tab shift+Tab Delete Delete Delete Delete")
                    Tool("xdotool", "type 37")
                    Tool("xdotool", "key Tab space")
                    WaitForLines(server, 2)
                    ' Once the change is done, the open window is back at its normal priority.
                    Thread.Sleep(2000)
                    Assert.Equal(ProcessPriorityClass.Normal, program.PriorityClass)
                Finally
                    program.Kill()
                End Try
            End Using
            Assert.Equal({"SEND_ONCE MySetTopBox 3 6", "SEND_ONCE MySetTopBox 7 6"}, server.Lines)
        End Using
    End Sub

    ' Changes the Remote Name in a new window, closes it answering the save box with each of the
    ' keys in turn (the window must stay open until the last), and returns the line that the next
    ' command-line run with the same HOME sends for channel 5.
    Private Shared Function NextRunAfterClosing(ParamArray answers As String()) As String
        Dim home = NewHome()
        Using program = OpenWindow(home)
            Tool("xdotool", "key Tab Tab")
            Tool("xdotool", "type SavedBox")
            For Each keys In answers.Take(answers.Length - 1)
                CloseAndAnswer(keys)
                Assert.False(program.WaitForExit(3000))
            Next
            CloseAndAnswer(answers.Last())
            Assert.True(program.WaitForExit(30000))
        End Using
        Using server As New Listener(8765)
            Using program = Run(home, "5")
                Assert.True(program.WaitForExit(30000))
            End Using
            Return server.Lines.Single()
        End Using
    End Function

    <Fact>
    Public Sub YesOnCloseSavesForTheNextRun()
        Assert.Equal("SEND_ONCE SavedBox 5 6", NextRunAfterClosing("Return"))
    End Sub

    <Fact>
    Public Sub CancelOnCloseKeepsWindowAndNoClosesWithoutSaving()
        Assert.Equal("SEND_ONCE MySetTopBox 5 6", NextRunAfterClosing("Escape", "Tab space"))
    End Sub
End Class
