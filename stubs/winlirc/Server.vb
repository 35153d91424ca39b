' A stand-in for the WinLIRC server, which drives an infrared transmitter: it answers each
' command as the server does and prints what it would send, but sends nothing.
' Usage: mono winlirc.exe [port]   (port 8765 when none is given; listens on 127.0.0.1)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module Server

    Sub Main(ByVal args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8765)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("WinLIRC stand-in listening on 127.0.0.1:" & port)
        Do
            Try
                Using client = listener.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream)
                    Dim line = reader.ReadLine()
                    Do While line IsNot Nothing
                        ' The whole reply in one write, so that a client's single read gets it all.
                        Dim reply = Text.Encoding.ASCII.GetBytes(Answer(line.Trim()))
                        stream.Write(reply, 0, reply.Length)
                        line = reader.ReadLine()
                    Loop
                End Using
            Catch ex As IOException
                Console.WriteLine("Connection lost: " & ex.Message)
            End Try
        Loop
    End Sub

    Private Function Answer(ByVal command As String) As String
        Dim words = command.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        If words.Length = 4 AndAlso words(0) = "SEND_ONCE" Then
            Console.WriteLine("Would send: remote " & words(1) & ", key " & words(2) & ", repeat " & words(3))
            Return "BEGIN" & vbLf & command & vbLf & "SUCCESS" & vbLf & "END" & vbLf
        End If
        Return "BEGIN" & vbLf & command & vbLf & "ERROR" & vbLf & "DATA" & vbLf & "1" & vbLf & "unknown command: " & command & vbLf & "END" & vbLf
    End Function
End Module
