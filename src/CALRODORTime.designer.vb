Namespace DailyAlarmClock
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CALRODORTime
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.HourText = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AMPMlist = New System.Windows.Forms.ListBox()
        Me.MinuteText = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SecondText = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(80, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(19, 20)
        Me.VScrollBar1.TabIndex = 4
        '
        'HourText
        '
        Me.HourText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HourText.Location = New System.Drawing.Point(2, 3)
        Me.HourText.Name = "HourText"
        Me.HourText.Size = New System.Drawing.Size(14, 13)
        Me.HourText.TabIndex = 0
        Me.HourText.Text = "07"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(14, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = ":"
        '
        'AMPMlist
        '
        Me.AMPMlist.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AMPMlist.FormattingEnabled = True
        Me.AMPMlist.Items.AddRange(New Object() {"AM", "PM"})
        Me.AMPMlist.Location = New System.Drawing.Point(56, 3)
        Me.AMPMlist.MultiColumn = True
        Me.AMPMlist.Name = "AMPMlist"
        Me.AMPMlist.Size = New System.Drawing.Size(18, 13)
        Me.AMPMlist.TabIndex = 3
        '
        'MinuteText
        '
        Me.MinuteText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MinuteText.Location = New System.Drawing.Point(21, 3)
        Me.MinuteText.Name = "MinuteText"
        Me.MinuteText.Size = New System.Drawing.Size(14, 13)
        Me.MinuteText.TabIndex = 1
        Me.MinuteText.Text = "58"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(33, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = ":"
        '
        'SecondText
        '
        Me.SecondText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SecondText.Location = New System.Drawing.Point(41, 3)
        Me.SecondText.Name = "SecondText"
        Me.SecondText.Size = New System.Drawing.Size(14, 13)
        Me.SecondText.TabIndex = 2
        Me.SecondText.Text = "42"
        '
        'CALRODORTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.SecondText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MinuteText)
        Me.Controls.Add(Me.AMPMlist)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.HourText)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "CALRODORTime"
        Me.Size = New System.Drawing.Size(100, 20)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents HourText As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AMPMlist As System.Windows.Forms.ListBox
    Friend WithEvents MinuteText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SecondText As System.Windows.Forms.TextBox

End Class
End Namespace
