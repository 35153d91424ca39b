Imports System.IO
Imports Xunit

Public Class WinLIRCTests

    ''' <summary>
    ''' WinLIRC keeps these as shared fields, so every test calls this first. With padding 3 and
    ''' repeat 4, channel 7 becomes keys 0 0 7, each sent as "SEND_ONCE Box k 4".
    ''' </summary>
    Private Shared Sub Setup(port As Integer, confirm As String)
        WinLIRC.strServerIP = "127.0.0.1"
        WinLIRC.intServerPort = port
        WinLIRC.strRemote = "Box"
        WinLIRC.intRepeat = 4
        WinLIRC.intPadding = 3
        WinLIRC.strConfirmCMD = confirm
        WinLIRC.intWaitTime = 0
        WinLIRC.Timeout = 1000
        WinLIRC.Log = False
    End Sub

    <Theory>
    <InlineData("", "0 0 7")>
    <InlineData("OK", "0 0 7 OK")>
    Public Sub SendsPaddedDigitsWithRepeatThenConfirmWhenSet(confirm As String, keys As String)
        Using server As New Listener()
            Setup(server.Port, confirm)
            Assert.True(WinLIRC.ChangeChannelNew(7))
            ' The expected lines come from splitting keys. For example, "0 0 7 OK" gives four
            ' lines, and an empty confirm adds none.
            Assert.Equal(keys.Split(" "c).Select(Function(k) "SEND_ONCE Box " & k & " 4"), server.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub FailsWhenNothingListens()
        ' The port comes from a listener that is disposed at once, so nothing listens there when
        ' ChangeChannelNew connects.
        Dim port As Integer
        Using server As New Listener()
            port = server.Port
        End Using
        Setup(port, "")
        Assert.False(WinLIRC.ChangeChannelNew(7))
    End Sub

    <Fact>
    Public Sub StopsAndFailsWhenNoReplyComes()
        Using server As New Listener(answer:=False)
            Setup(server.Port, "")
            ' The listener takes the first key but never replies. The single recorded line shows
            ' that the call gives up after the first unanswered command.
            Assert.False(WinLIRC.ChangeChannelNew(7))
            Assert.Equal({"SEND_ONCE Box 0 4"}, server.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub LogAppendsToChannelLogInCurrentFolder()
        ' A fresh folder means the log holds only this test's entries.
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Dim before = Directory.GetCurrentDirectory()
        Using server As New Listener()
            Setup(server.Port, "")
            WinLIRC.Log = True
            ' channel.Log is expected in the current folder, so the test switches to it for the
            ' calls only.
            Directory.SetCurrentDirectory(folder)
            Try
                WinLIRC.ChangeChannelNew(7)
                WinLIRC.ChangeChannelNew(8)
            Finally
                ' This is restored in Finally so that later tests keep the old folder and logging
                ' stays off even if a call throws.
                Directory.SetCurrentDirectory(before)
                WinLIRC.Log = False
            End Try
        End Using
        Dim logged = File.ReadAllText(Path.Combine(folder, "channel.Log"))
        ' Both channels must appear, which shows that the second call appended to the file rather
        ' than replacing it.
        Assert.Contains(") Sending command:SEND_ONCE Box 7 4", logged)
        Assert.Contains(") Sending command:SEND_ONCE Box 8 4", logged)
    End Sub
End Class
