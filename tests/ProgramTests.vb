Imports System.IO
Imports Xunit

''' <summary>
''' The built channel.exe run as a user starts it, with HOME set to a new empty folder so that the
''' default settings apply, against a listener on the default server 127.0.0.1:8765.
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
End Class
