<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rtxtOutput = New System.Windows.Forms.RichTextBox()
        Me.numChannel = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.numFailureTimeout = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckRetryAfterFailure = New System.Windows.Forms.CheckBox()
        Me.numTimeout = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxLogging = New System.Windows.Forms.CheckBox()
        Me.txtRemote = New System.Windows.Forms.TextBox()
        Me.numWait = New System.Windows.Forms.NumericUpDown()
        Me.txtConfirm = New System.Windows.Forms.TextBox()
        Me.numPadding = New System.Windows.Forms.NumericUpDown()
        Me.numRepeat = New System.Windows.Forms.NumericUpDown()
        Me.numServerPort = New System.Windows.Forms.NumericUpDown()
        Me.txtServerIP = New System.Windows.Forms.TextBox()
        CType(Me.numChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFailureTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPadding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numServerPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(119, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "LIRC Server IP or Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(119, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "LIRC Server Port"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(120, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Repeat Decreate Codes"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(120, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(253, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Channel Padding (a value of 1 disables the padding)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(119, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(302, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Confirmation Command (leave blank if no command is required)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(119, 173)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(145, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "ms Wait Between Keystrokes"
        '
        'rtxtOutput
        '
        Me.rtxtOutput.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtxtOutput.Location = New System.Drawing.Point(12, 284)
        Me.rtxtOutput.Name = "rtxtOutput"
        Me.rtxtOutput.ReadOnly = True
        Me.rtxtOutput.Size = New System.Drawing.Size(557, 230)
        Me.rtxtOutput.TabIndex = 198
        Me.rtxtOutput.Text = ""
        '
        'numChannel
        '
        Me.numChannel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.numChannel.Location = New System.Drawing.Point(140, 522)
        Me.numChannel.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numChannel.Name = "numChannel"
        Me.numChannel.Size = New System.Drawing.Size(100, 20)
        Me.numChannel.TabIndex = 199
        Me.numChannel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(247, 525)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Channel"
        '
        'btnTest
        '
        Me.btnTest.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnTest.Location = New System.Drawing.Point(332, 520)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(75, 23)
        Me.btnTest.TabIndex = 200
        Me.btnTest.Text = "T&est"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(119, 68)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Remote Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(119, 198)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(452, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Warning: Log files are NOT automatically trimmed.  For debug purposes ONLY."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(119, 223)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "ms Network timeout"
        '
        'numFailureTimeout
        '
        Me.numFailureTimeout.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "FailureTimeout", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numFailureTimeout.Location = New System.Drawing.Point(13, 248)
        Me.numFailureTimeout.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.numFailureTimeout.Name = "numFailureTimeout"
        Me.numFailureTimeout.Size = New System.Drawing.Size(100, 20)
        Me.numFailureTimeout.TabIndex = 9
        Me.numFailureTimeout.ThousandsSeparator = True
        Me.numFailureTimeout.Value = My.MySettings.Default.FailureTimeout
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(120, 250)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(195, 13)
        Me.Label11.TabIndex = 202
        Me.Label11.Text = "ms Failure Timeout (Pause before Retry)"
        '
        'CheckRetryAfterFailure
        '
        Me.CheckRetryAfterFailure.AutoSize = True
        Me.CheckRetryAfterFailure.Checked = My.MySettings.Default.RetryAfterFailure
        Me.CheckRetryAfterFailure.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "RetryAfterFailure", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckRetryAfterFailure.Location = New System.Drawing.Point(332, 248)
        Me.CheckRetryAfterFailure.Name = "CheckRetryAfterFailure"
        Me.CheckRetryAfterFailure.Size = New System.Drawing.Size(106, 17)
        Me.CheckRetryAfterFailure.TabIndex = 10
        Me.CheckRetryAfterFailure.Text = "&Retry after failure"
        Me.CheckRetryAfterFailure.UseVisualStyleBackColor = True
        '
        'numTimeout
        '
        Me.numTimeout.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Timeout", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numTimeout.Location = New System.Drawing.Point(13, 221)
        Me.numTimeout.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.numTimeout.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTimeout.Name = "numTimeout"
        Me.numTimeout.Size = New System.Drawing.Size(100, 20)
        Me.numTimeout.TabIndex = 8
        Me.numTimeout.ThousandsSeparator = True
        Me.numTimeout.Value = My.MySettings.Default.Timeout
        '
        'CheckBoxLogging
        '
        Me.CheckBoxLogging.AccessibleDescription = "Enables or disables Logging to a text file."
        Me.CheckBoxLogging.AutoSize = True
        Me.CheckBoxLogging.Checked = My.MySettings.Default.Log
        Me.CheckBoxLogging.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Log", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBoxLogging.Location = New System.Drawing.Point(13, 197)
        Me.CheckBoxLogging.Name = "CheckBoxLogging"
        Me.CheckBoxLogging.Size = New System.Drawing.Size(100, 17)
        Me.CheckBoxLogging.TabIndex = 7
        Me.CheckBoxLogging.Text = "Enable &Logging"
        Me.CheckBoxLogging.UseVisualStyleBackColor = True
        '
        'txtRemote
        '
        Me.txtRemote.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Remote", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtRemote.Location = New System.Drawing.Point(13, 65)
        Me.txtRemote.Name = "txtRemote"
        Me.txtRemote.Size = New System.Drawing.Size(100, 20)
        Me.txtRemote.TabIndex = 2
        Me.txtRemote.Text = My.MySettings.Default.Remote
        '
        'numWait
        '
        Me.numWait.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "WaitTime", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numWait.Location = New System.Drawing.Point(13, 171)
        Me.numWait.Maximum = New Decimal(New Integer() {60000, 0, 0, 0})
        Me.numWait.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numWait.Name = "numWait"
        Me.numWait.Size = New System.Drawing.Size(100, 20)
        Me.numWait.TabIndex = 6
        Me.numWait.Value = My.MySettings.Default.WaitTime
        '
        'txtConfirm
        '
        Me.txtConfirm.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ConfirmCMD", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtConfirm.Location = New System.Drawing.Point(13, 143)
        Me.txtConfirm.Name = "txtConfirm"
        Me.txtConfirm.Size = New System.Drawing.Size(100, 20)
        Me.txtConfirm.TabIndex = 5
        Me.txtConfirm.Text = My.MySettings.Default.ConfirmCMD
        '
        'numPadding
        '
        Me.numPadding.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Padding", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numPadding.Location = New System.Drawing.Point(13, 117)
        Me.numPadding.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numPadding.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPadding.Name = "numPadding"
        Me.numPadding.Size = New System.Drawing.Size(100, 20)
        Me.numPadding.TabIndex = 4
        Me.numPadding.Value = My.MySettings.Default.Padding
        '
        'numRepeat
        '
        Me.numRepeat.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "Repeat", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numRepeat.Location = New System.Drawing.Point(13, 91)
        Me.numRepeat.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.numRepeat.Name = "numRepeat"
        Me.numRepeat.Size = New System.Drawing.Size(100, 20)
        Me.numRepeat.TabIndex = 3
        Me.numRepeat.Value = My.MySettings.Default.Repeat
        '
        'numServerPort
        '
        Me.numServerPort.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "LIRCServerPort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.numServerPort.Location = New System.Drawing.Point(12, 39)
        Me.numServerPort.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numServerPort.Name = "numServerPort"
        Me.numServerPort.Size = New System.Drawing.Size(101, 20)
        Me.numServerPort.TabIndex = 1
        Me.numServerPort.Value = My.MySettings.Default.LIRCServerPort
        '
        'txtServerIP
        '
        Me.txtServerIP.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "LIRCServerIP", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtServerIP.Location = New System.Drawing.Point(13, 13)
        Me.txtServerIP.Name = "txtServerIP"
        Me.txtServerIP.Size = New System.Drawing.Size(100, 20)
        Me.txtServerIP.TabIndex = 0
        Me.txtServerIP.Text = My.MySettings.Default.LIRCServerIP
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(582, 554)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.numFailureTimeout)
        Me.Controls.Add(Me.CheckRetryAfterFailure)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.numTimeout)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckBoxLogging)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtRemote)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.numChannel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.rtxtOutput)
        Me.Controls.Add(Me.numWait)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtConfirm)
        Me.Controls.Add(Me.numPadding)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.numRepeat)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numServerPort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtServerIP)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "LIRC Channel Changer"
        CType(Me.numChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFailureTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPadding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numServerPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtServerIP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numServerPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents numRepeat As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numPadding As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtConfirm As System.Windows.Forms.TextBox
    Friend WithEvents numWait As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rtxtOutput As System.Windows.Forms.RichTextBox
    Friend WithEvents numChannel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRemote As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxLogging As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckRetryAfterFailure As System.Windows.Forms.CheckBox
    Friend WithEvents numFailureTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label

End Class
