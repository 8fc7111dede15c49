Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txtCurrentTime As System.Windows.Forms.TextBox
    Friend WithEvents txtRemainTime As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmdCalculateTime As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtHours As System.Windows.Forms.TextBox
    Friend WithEvents txtMinutes As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOnTopSeconds As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.txtCurrentTime = New System.Windows.Forms.TextBox
        Me.txtHours = New System.Windows.Forms.TextBox
        Me.cmdCalculateTime = New System.Windows.Forms.Button
        Me.txtRemainTime = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMinutes = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSeconds = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtOnTopSeconds = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCurrentTime
        '
        Me.txtCurrentTime.BackColor = System.Drawing.Color.White
        Me.txtCurrentTime.Location = New System.Drawing.Point(24, 40)
        Me.txtCurrentTime.Name = "txtCurrentTime"
        Me.txtCurrentTime.ReadOnly = True
        Me.txtCurrentTime.Size = New System.Drawing.Size(104, 20)
        Me.txtCurrentTime.TabIndex = 10
        Me.txtCurrentTime.Text = ""
        Me.txtCurrentTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(32, 96)
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(32, 20)
        Me.txtHours.TabIndex = 0
        Me.txtHours.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtHours, "Enter the hour the auction ends here.")
        '
        'cmdCalculateTime
        '
        Me.cmdCalculateTime.Location = New System.Drawing.Point(8, 16)
        Me.cmdCalculateTime.Name = "cmdCalculateTime"
        Me.cmdCalculateTime.Size = New System.Drawing.Size(104, 23)
        Me.cmdCalculateTime.TabIndex = 0
        Me.cmdCalculateTime.Text = "Calculate"
        Me.ToolTip1.SetToolTip(Me.cmdCalculateTime, "Click here to calculate the remaining time based on Entered end time.")
        '
        'txtRemainTime
        '
        Me.txtRemainTime.BackColor = System.Drawing.Color.White
        Me.txtRemainTime.Location = New System.Drawing.Point(24, 312)
        Me.txtRemainTime.Name = "txtRemainTime"
        Me.txtRemainTime.TabIndex = 5
        Me.txtRemainTime.Text = ""
        Me.txtRemainTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(72, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 23)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Hours"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label2, "Enter the hour the auction ends here.")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(72, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 23)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Minutes"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label4, "Enter the minute the auction ends here.")
        '
        'txtMinutes
        '
        Me.txtMinutes.Location = New System.Drawing.Point(32, 128)
        Me.txtMinutes.Name = "txtMinutes"
        Me.txtMinutes.Size = New System.Drawing.Size(32, 20)
        Me.txtMinutes.TabIndex = 1
        Me.txtMinutes.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtMinutes, "Enter the minute the auction ends here.")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(72, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 23)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Seconds"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.Label5, "Enter the second the auction ends here.")
        '
        'txtSeconds
        '
        Me.txtSeconds.Location = New System.Drawing.Point(32, 160)
        Me.txtSeconds.Name = "txtSeconds"
        Me.txtSeconds.Size = New System.Drawing.Size(32, 20)
        Me.txtSeconds.TabIndex = 2
        Me.txtSeconds.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtSeconds, "Enter the second the auction ends here.")
        '
        'GroupBox1
        '
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(120, 56)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Computer Time"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdCalculateTime)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 264)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(120, 80)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "3:Remaining Time"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(16, 80)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(120, 112)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "1:Enter End Time"
        Me.ToolTip1.SetToolTip(Me.GroupBox3, "Enter the time the auction ends here.")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtOnTopSeconds)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 200)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(120, 56)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "2:On Top Seconds"
        Me.ToolTip1.SetToolTip(Me.GroupBox4, "The timer will pop up from the taskbar when there are this many seconds left.")
        '
        'txtOnTopSeconds
        '
        Me.txtOnTopSeconds.Location = New System.Drawing.Point(40, 24)
        Me.txtOnTopSeconds.Name = "txtOnTopSeconds"
        Me.txtOnTopSeconds.Size = New System.Drawing.Size(32, 20)
        Me.txtOnTopSeconds.TabIndex = 0
        Me.txtOnTopSeconds.Text = "30"
        Me.ToolTip1.SetToolTip(Me.txtOnTopSeconds, "The timer will pop up from the taskbar when there are this many seconds left.")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 300
        Me.ToolTip1.AutoPopDelay = 8000
        Me.ToolTip1.InitialDelay = 300
        Me.ToolTip1.ReshowDelay = 60
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(150, 355)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSeconds)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMinutes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtRemainTime)
        Me.Controls.Add(Me.txtHours)
        Me.Controls.Add(Me.txtCurrentTime)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "      Bid Timer"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
