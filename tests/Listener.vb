Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' A loopback listener that keeps each line it receives and, unless told not to, answers it as a
''' WinLIRC server does.
''' </summary>
Public Class Listener
    Implements IDisposable

    ''' <summary>
    ''' Serve fills this from its background thread with one entry per received line, line ending
    ''' removed, in arrival order across all connections.
    ''' </summary>
    Public ReadOnly Lines As New List(Of String)
    Private ReadOnly server As TcpListener
    Private ReadOnly answer As Boolean

    ''' <summary>
    ''' Port 0 lets the system pick a free port, which Port reads back. Starting here, before the
    ''' thread runs, means a client that connects right after New is queued rather than refused.
    ''' </summary>
    Public Sub New(Optional port As Integer = 0, Optional answer As Boolean = True)
        server = New TcpListener(IPAddress.Loopback, port)
        server.Start()
        Me.answer = answer
        ' A background thread does not keep the test process alive after the tests finish.
        Dim serving As New Thread(AddressOf Serve) With {.IsBackground = True}
        serving.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(server.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        Try
            Do
                ' Clients are served one at a time, so a second connection waits until the first
                ' one closes.
                Using client = server.AcceptTcpClient(), stream = client.GetStream(), reader As New StreamReader(stream)
                    Dim line = reader.ReadLine()
                    Do While line IsNot Nothing
                        SyncLock Lines
                            Lines.Add(line)
                        End SyncLock
                        If answer Then
                            ' The reply echoes the received line between BEGIN and SUCCESS,
                            ' written in one call.
                            Dim reply = Text.Encoding.ASCII.GetBytes("BEGIN" & vbLf & line & vbLf & "SUCCESS" & vbLf & "END" & vbLf)
                            stream.Write(reply, 0, reply.Length)
                        End If
                        line = reader.ReadLine()
                    Loop
                End Using
            Loop
        Catch ex As Exception
            ' The listener was stopped.
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping makes a waiting AcceptTcpClient throw, which ends Serve.
        server.Stop()
    End Sub
End Class
