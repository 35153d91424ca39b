' Sends a channel number to a WinLIRC server over TCP as infrared SEND_ONCE commands, one per
' digit. ChangeChannelNew opens the connection, pads the number and passes each command line to
' doChangeChannel, which writes it with WriteToStream and reads the reply with ReadFromStream. The
' module-level settings are shared by all these routines and must be filled in before
' ChangeChannelNew is called. Write echoes every message to the console and, when Log is True,
' appends it with a timestamp to channel.Log.
Option Explicit On
Option Strict On
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.IO

Module WinLIRC
    ''' <summary>
    ''' Milliseconds applied as both the write and the read timeout on the stream before each
    ''' operation.
    ''' </summary>
    Public Timeout As Integer
    Public Log As Boolean
    Public strRemote As String
    Public intRepeat As Integer
    ''' <summary>
    ''' Minimum digit count for the channel; zero or less turns padding off.
    ''' </summary>
    Public intPadding As Integer
    ''' <summary>
    ''' Optional key sent after all digits; an empty string skips it.
    ''' </summary>
    Public strConfirmCMD As String
    ''' <summary>
    ''' Milliseconds to pause after each digit before sending the next one.
    ''' </summary>
    Public intWaitTime As Integer
    Public strServerIP As String
    Public intServerPort As Integer


    Public Function ChangeChannelNew(ByVal Channel As Integer) As Boolean
        Dim status As Boolean
        Dim str As String
        Dim c As Char

        status = True
        Write("Changing to channel " & Channel.ToString)

        ' --------------------------------------------------
        ' First connect to the WinLIRC server.
        Dim winlirc = New TcpClient

        Try
            winlirc.Connect(strServerIP, intServerPort)
        Catch err As SocketException
            ' A failed connection returns False at once, and no command is sent.
            Write("[Changing to channel] Error: Could not connect to the WinLIRC server")
            status = False
            winlirc.Close()
            Return status
        End Try

        Dim sStrm As NetworkStream = winlirc.GetStream
        Dim strResponse As String = ""

        ' --------------------------------------------------
        ' Now pass the commands to the WinLIRC server.
        Try
            Dim Ch As String = Channel.ToString
            ' pad the channel number
            If intPadding > 0 Then
                ' For example, with intPadding 3, channel 7 becomes "007", so three digit commands
                ' are sent; a longer number is left unchanged.
                Do While Ch.Length < intPadding
                    Ch = "0" & Ch
                Loop
            End If
            For Each c In Ch
                ' Each line has the form "SEND_ONCE <remote> <digit> <repeat>", for example
                ' "SEND_ONCE tv 0 2".
                str = "SEND_ONCE " & strRemote & " " & c & " " & intRepeat.ToString
                doChangeChannel(str, sStrm, strResponse)
                Thread.Sleep(intWaitTime)
            Next

            If strConfirmCMD <> "" Then
                str = "SEND_ONCE " & strRemote & " " & strConfirmCMD & " " & intRepeat.ToString
                doChangeChannel(str, sStrm, strResponse)
            End If

        Catch e As Exception
            ' Any exception stops the remaining commands and makes the result False, while Finally
            ' still closes the connection.
            Write("Error:  A serious error has occurred: " + e.Message)
            status = False

        Finally
            ' --------------------------\/------------------------------------
            ' Close all the connections
            winlirc.Close()
            If Not sStrm Is Nothing Then
                sStrm = Nothing
            End If
            If Not winlirc Is Nothing Then
                winlirc = Nothing
            End If
            ' Close all the connections
            ' --------------------------/\------------------------------------

        End Try

        Return status
    End Function

    Private Function WriteToStream(ByRef nwstream As NetworkStream, ByVal strLine As String) As Boolean
        ' Each command ends with CRLF and is encoded as ASCII.
        Dim responseData As String = strLine & ControlChars.CrLf
        Dim sendBytes As [Byte]() = Encoding.ASCII.GetBytes(responseData)

        Try
            nwstream.WriteTimeout = Timeout
            nwstream.Write(sendBytes, 0, sendBytes.Length)
        Catch e As Exception
            Write("Could not write to stream:" & e.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function ReadFromStream(ByRef nwstream As NetworkStream, ByRef strMessage As String) As Boolean
        Dim bytes(255) As Byte
        ' Read the first batch of the TcpServer response bytes.
        If nwstream.CanRead Then
            nwstream.ReadTimeout = Timeout
            ' A single Read of at most 256 bytes, so a longer reply is only partly taken.
            Dim numBytesRead As Integer = nwstream.Read(bytes, 0, bytes.Length)
            strMessage = Encoding.ASCII.GetString(bytes, 0, numBytesRead)
            Write("WinLIRC Response: ")
            Write(strMessage)

            Return bytes(0) >= 3
        End If
        Return False
    End Function


    Public Sub Write(ByVal LogText As String)
        Console.WriteLine(LogText)
        ' The file is opened and closed for each message, in the current working directory.
        If Log = True Then
            ' Open log file
            Dim logFile As StreamWriter = File.AppendText("channel.Log")
            ' Write
            logFile.WriteLine("(" & Now.ToString & ") " & LogText)
            ' close log
            logFile.Close()
        End If
    End Sub

    Private Sub doChangeChannel(ByVal strCMD As String, ByVal nwstream As NetworkStream, ByVal strResponse As String)
        Write("Sending command:" & strCMD)
        WriteToStream(nwstream, strCMD)
        ' ------------------------------
        ' Get the result
        ' Receive the TcpServer.response.
        ' Buffer to store the response bytes.
        If Not ReadFromStream(nwstream, strResponse) Then
            ' A missing reply is only logged, and the caller goes on to the next command.
            Write("Error: No response from received from the WinLIRC server.")
        End If
    End Sub
End Module
