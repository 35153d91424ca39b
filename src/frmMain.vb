''' <summary>
''' Changes a channel through WinLIRC, either once from the command line or interactively from the
''' form. With an argument, Load hides the form, copies saved settings into WinLIRC's shared fields,
''' tries the change at real-time priority with one optional retry, and closes. The Test button runs
''' the same sequence using the form's controls and then restores the priority.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Set in Load and used later by the Test button to raise the priority and put it back.
    ''' </summary>
    Dim MyProcess As Process
    Dim RetryAfterFailure As Boolean
    Dim FailureTimeout As Decimal

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a visible form prompts, so the hidden command-line run closes from Load without a
        ' dialog.
        If Me.Visible = True Then
            'save before exiting
            Dim response As MsgBoxResult
            response = MsgBox("Save Before Closing", MsgBoxStyle.YesNoCancel, Me.Text)
            Select Case response
                ' No closes without saving.
                Case MsgBoxResult.Yes
                    My.Settings.Save()
                Case MsgBoxResult.Cancel
                    ' Cancelling the event keeps the form open with nothing saved.
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MyProcess = Process.GetCurrentProcess()

        Dim args As String() = Environment.GetCommandLineArgs()
        ' Element 0 is the program path, so any extra argument selects the unattended run.
        If args.Length > 1 Then
            Me.Hide()

            WinLIRC.strRemote = My.Settings.Remote
            WinLIRC.intRepeat = My.Settings.Repeat
            WinLIRC.intPadding = My.Settings.Padding
            WinLIRC.strConfirmCMD = My.Settings.ConfirmCMD
            WinLIRC.intWaitTime = My.Settings.WaitTime
            WinLIRC.strServerIP = My.Settings.LIRCServerIP
            WinLIRC.intServerPort = My.Settings.LIRCServerPort
            WinLIRC.Log = My.Settings.Log
            WinLIRC.Timeout = My.Settings.Timeout

            RetryAfterFailure = My.Settings.RetryAfterFailure
            FailureTimeout = My.Settings.FailureTimeout

            Try
                ' A non-numeric argument throws here; the Catch shows the usage text for this and
                ' for any exception from the channel change.
                Dim intChannel As Integer = CInt(args(1))
                MyProcess.PriorityClass = ProcessPriorityClass.RealTime
                Dim blnSuccess As Boolean = WinLIRC.ChangeChannelNew(intChannel)
                If blnSuccess = False And RetryAfterFailure = True Then
                    WinLIRC.Write("Failure changing channel.  Retrying once.")
                    ' Thread.Sleep takes milliseconds, and Convert.ToInt32 rounds ties to even, so
                    ' a FailureTimeout of 1500.5 waits 1500 ms.
                    System.Threading.Thread.Sleep(System.Convert.ToInt32(FailureTimeout))
                    ' This result is not checked, so a change gets at most two attempts.
                    WinLIRC.ChangeChannelNew(intChannel)
                End If
            Catch ex As Exception
                MsgBox("Command syntax:" + vbCrLf _
                    + "channel.exe (Channel)" + vbCrLf + vbCrLf _
                    + "Channel: REQUIRED the channel number to change to" + vbCrLf _
                    + "Example: channel.exe 100", MsgBoxStyle.Exclamation, Me.Text)
            End Try
            ' The form closes here whether the change succeeded or not.
            Me.Close()
        Else
            'set console output
            Console.SetOut(New ConsoleWriter(rtxtOutput))
        End If
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        WinLIRC.strRemote = txtRemote.Text
        WinLIRC.intRepeat = numRepeat.Value
        WinLIRC.intPadding = numPadding.Value
        WinLIRC.strConfirmCMD = txtConfirm.Text
        WinLIRC.intWaitTime = numWait.Value
        WinLIRC.strServerIP = txtServerIP.Text
        WinLIRC.intServerPort = numServerPort.Value
        WinLIRC.Log = CheckBoxLogging.Checked
        WinLIRC.Timeout = numTimeout.Value

        ' Unlike the WinLIRC values above, the retry settings come from saved settings, not the
        ' form.
        RetryAfterFailure = My.Settings.RetryAfterFailure
        FailureTimeout = My.Settings.FailureTimeout

        ' This is captured before the Try so that Finally can restore it even when the change
        ' throws.
        Dim OldPriority As ProcessPriorityClass = MyProcess.PriorityClass
        Try
            ' Console output goes to this box, so clearing it leaves only this run's messages.
            rtxtOutput.Text = ""
            Dim intChannel As Integer = numChannel.Value
            MyProcess.PriorityClass = ProcessPriorityClass.RealTime
            Dim blnSuccess As Boolean = WinLIRC.ChangeChannelNew(intChannel)
            If blnSuccess = False And RetryAfterFailure = True Then
                WinLIRC.Write("Failure changing channel.  Retrying once.")
                System.Threading.Thread.Sleep(System.Convert.ToInt32(FailureTimeout))
                WinLIRC.ChangeChannelNew(intChannel)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The window stays open, so the priority goes back to what it was.
            MyProcess.PriorityClass = OldPriority
        End Try
    End Sub
End Class
