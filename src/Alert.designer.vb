Namespace DailyAlarmClock
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Alert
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
        Me.components = New System.ComponentModel.Container
        Me.SnoozeMinutes = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DisableSnoozeButton = New System.Windows.Forms.Button
        Me.SnoozeButton = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DisableButton = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PassText = New System.Windows.Forms.TextBox
        Me.PassLabel = New System.Windows.Forms.Label
        Me.PassCheck = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.SnoozeMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'SnoozeMinutes
        '
        Me.SnoozeMinutes.Location = New System.Drawing.Point(119, 25)
        Me.SnoozeMinutes.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.SnoozeMinutes.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SnoozeMinutes.Name = "SnoozeMinutes"
        Me.SnoozeMinutes.Size = New System.Drawing.Size(42, 20)
        Me.SnoozeMinutes.TabIndex = 1
        Me.SnoozeMinutes.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(165, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Mins"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DisableSnoozeButton)
        Me.GroupBox1.Controls.Add(Me.SnoozeButton)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.SnoozeMinutes)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 68)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(196, 50)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Snooze"
        '
        'DisableSnoozeButton
        '
        Me.DisableSnoozeButton.Location = New System.Drawing.Point(6, 19)
        Me.DisableSnoozeButton.Name = "DisableSnoozeButton"
        Me.DisableSnoozeButton.Size = New System.Drawing.Size(184, 25)
        Me.DisableSnoozeButton.TabIndex = 3
        Me.DisableSnoozeButton.Text = "Disable Snooze"
        Me.DisableSnoozeButton.Visible = False
        '
        'SnoozeButton
        '
        Me.SnoozeButton.Location = New System.Drawing.Point(6, 19)
        Me.SnoozeButton.Name = "SnoozeButton"
        Me.SnoozeButton.Size = New System.Drawing.Size(107, 25)
        Me.SnoozeButton.TabIndex = 1
        Me.SnoozeButton.Text = "Snooze"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DisableButton)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(196, 50)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Deactivate"
        '
        'DisableButton
        '
        Me.DisableButton.Location = New System.Drawing.Point(6, 19)
        Me.DisableButton.Name = "DisableButton"
        Me.DisableButton.Size = New System.Drawing.Size(184, 25)
        Me.DisableButton.TabIndex = 0
        Me.DisableButton.Text = "Turn Alarm Off"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PassText)
        Me.GroupBox3.Controls.Add(Me.PassLabel)
        Me.GroupBox3.Controls.Add(Me.PassCheck)
        Me.GroupBox3.Location = New System.Drawing.Point(215, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(136, 105)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Verify Consciousness"
        '
        'PassText
        '
        Me.PassText.Location = New System.Drawing.Point(6, 79)
        Me.PassText.Name = "PassText"
        Me.PassText.Size = New System.Drawing.Size(124, 20)
        Me.PassText.TabIndex = 2
        Me.PassText.Visible = False
        '
        'PassLabel
        '
        Me.PassLabel.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PassLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PassLabel.Location = New System.Drawing.Point(7, 39)
        Me.PassLabel.Name = "PassLabel"
        Me.PassLabel.Size = New System.Drawing.Size(123, 30)
        Me.PassLabel.TabIndex = 1
        Me.PassLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PassCheck
        '
        Me.PassCheck.AutoSize = True
        Me.PassCheck.Location = New System.Drawing.Point(6, 19)
        Me.PassCheck.Name = "PassCheck"
        Me.PassCheck.Size = New System.Drawing.Size(117, 17)
        Me.PassCheck.TabIndex = 0
        Me.PassCheck.Text = "Passcoded Disable"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Spacebar - Snooze"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(207, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Any Other Key - Disable Alarm"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'Timer2
        '
        Me.Timer2.Interval = 50
        '
        'Alert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(364, 138)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Alert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Deactivate Alarm"
        CType(Me.SnoozeMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SnoozeMinutes As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SnoozeButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DisableButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PassLabel As System.Windows.Forms.Label
    Friend WithEvents PassCheck As System.Windows.Forms.CheckBox
    Friend WithEvents PassText As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DisableSnoozeButton As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
End Namespace
