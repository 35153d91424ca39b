Imports System.IO
Imports System.Text

''' <summary>
''' Console output for the settings window: frmMain_Load hands it to Console.SetOut, so the lines
''' that WinLIRC.Write prints appear in the output box.
''' </summary>
Public Class ConsoleWriter
    Inherits TextWriter

    Private ReadOnly txtOutput As RichTextBox

    Public Sub New(ByVal Output As RichTextBox)
        txtOutput = Output
    End Sub

    Public Overrides ReadOnly Property Encoding() As Encoding
        Get
            Return Encoding.UTF8
        End Get
    End Property

    Public Overrides Sub Write(ByVal value As Char)
        txtOutput.AppendText(value.ToString)
    End Sub

    Public Overrides Sub Write(ByVal value As String)
        txtOutput.AppendText(value)
    End Sub
End Class
