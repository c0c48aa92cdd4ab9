<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShutMyPC
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShutMyPC))
        Me.TenMinutes = New System.Windows.Forms.Button()
        Me.ThirtyMinutes = New System.Windows.Forms.Button()
        Me.OneHour = New System.Windows.Forms.Button()
        Me.TwoHours = New System.Windows.Forms.Button()
        Me.FiveMinutes = New System.Windows.Forms.Button()
        Me.ButtonGroup = New System.Windows.Forms.GroupBox()
        Me.FiveHours = New System.Windows.Forms.Button()
        Me.ShutdownProgress = New System.Windows.Forms.ProgressBar()
        Me.CancelShutdown = New System.Windows.Forms.Button()
        Me.ShutdownProgressTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OneMinute = New System.Windows.Forms.Button()
        Me.ButtonGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TenMinutes
        '
        Me.TenMinutes.Location = New System.Drawing.Point(168, 19)
        Me.TenMinutes.Name = "TenMinutes"
        Me.TenMinutes.Size = New System.Drawing.Size(75, 23)
        Me.TenMinutes.TabIndex = 0
        Me.TenMinutes.Text = "10 min"
        Me.TenMinutes.UseVisualStyleBackColor = True
        '
        'ThirtyMinutes
        '
        Me.ThirtyMinutes.Location = New System.Drawing.Point(249, 19)
        Me.ThirtyMinutes.Name = "ThirtyMinutes"
        Me.ThirtyMinutes.Size = New System.Drawing.Size(75, 23)
        Me.ThirtyMinutes.TabIndex = 1
        Me.ThirtyMinutes.Text = "30 min"
        Me.ThirtyMinutes.UseVisualStyleBackColor = True
        '
        'OneHour
        '
        Me.OneHour.Location = New System.Drawing.Point(330, 19)
        Me.OneHour.Name = "OneHour"
        Me.OneHour.Size = New System.Drawing.Size(75, 23)
        Me.OneHour.TabIndex = 2
        Me.OneHour.Text = "1 hod"
        Me.OneHour.UseVisualStyleBackColor = True
        '
        'TwoHours
        '
        Me.TwoHours.Location = New System.Drawing.Point(411, 19)
        Me.TwoHours.Name = "TwoHours"
        Me.TwoHours.Size = New System.Drawing.Size(75, 23)
        Me.TwoHours.TabIndex = 3
        Me.TwoHours.Text = "2 hod"
        Me.TwoHours.UseVisualStyleBackColor = True
        '
        'FiveMinutes
        '
        Me.FiveMinutes.Location = New System.Drawing.Point(87, 19)
        Me.FiveMinutes.Name = "FiveMinutes"
        Me.FiveMinutes.Size = New System.Drawing.Size(75, 23)
        Me.FiveMinutes.TabIndex = 5
        Me.FiveMinutes.Text = "5 min"
        Me.FiveMinutes.UseVisualStyleBackColor = True
        '
        'ButtonGroup
        '
        Me.ButtonGroup.Controls.Add(Me.FiveHours)
        Me.ButtonGroup.Controls.Add(Me.ShutdownProgress)
        Me.ButtonGroup.Controls.Add(Me.CancelShutdown)
        Me.ButtonGroup.Controls.Add(Me.OneMinute)
        Me.ButtonGroup.Controls.Add(Me.TwoHours)
        Me.ButtonGroup.Controls.Add(Me.FiveMinutes)
        Me.ButtonGroup.Controls.Add(Me.OneHour)
        Me.ButtonGroup.Controls.Add(Me.TenMinutes)
        Me.ButtonGroup.Controls.Add(Me.ThirtyMinutes)
        Me.ButtonGroup.Location = New System.Drawing.Point(12, 12)
        Me.ButtonGroup.Name = "ButtonGroup"
        Me.ButtonGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ButtonGroup.Size = New System.Drawing.Size(573, 109)
        Me.ButtonGroup.TabIndex = 6
        Me.ButtonGroup.TabStop = False
        Me.ButtonGroup.Text = "Vypnout za"
        '
        'FiveHours
        '
        Me.FiveHours.Location = New System.Drawing.Point(492, 19)
        Me.FiveHours.Name = "FiveHours"
        Me.FiveHours.Size = New System.Drawing.Size(75, 23)
        Me.FiveHours.TabIndex = 8
        Me.FiveHours.Text = "5 hod"
        Me.FiveHours.UseVisualStyleBackColor = True
        '
        'ShutdownProgress
        '
        Me.ShutdownProgress.BackColor = System.Drawing.SystemColors.Control
        Me.ShutdownProgress.Location = New System.Drawing.Point(6, 80)
        Me.ShutdownProgress.Name = "ShutdownProgress"
        Me.ShutdownProgress.Size = New System.Drawing.Size(480, 23)
        Me.ShutdownProgress.TabIndex = 7
        '
        'CancelShutdown
        '
        Me.CancelShutdown.Location = New System.Drawing.Point(492, 79)
        Me.CancelShutdown.Name = "CancelShutdown"
        Me.CancelShutdown.Size = New System.Drawing.Size(75, 23)
        Me.CancelShutdown.TabIndex = 6
        Me.CancelShutdown.Text = "Zrušit"
        Me.CancelShutdown.UseVisualStyleBackColor = True
        '
        'ShutdownProgressTimer
        '
        Me.ShutdownProgressTimer.Interval = 60
        '
        'OneMinute
        '
        Me.OneMinute.Location = New System.Drawing.Point(6, 19)
        Me.OneMinute.Name = "OneMinute"
        Me.OneMinute.Size = New System.Drawing.Size(75, 23)
        Me.OneMinute.TabIndex = 4
        Me.OneMinute.Text = "1 min"
        Me.OneMinute.UseVisualStyleBackColor = True
        '
        'ShutMyPC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(594, 133)
        Me.Controls.Add(Me.ButtonGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ShutMyPC"
        Me.Text = "ShutMyPC"
        Me.ButtonGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TenMinutes As System.Windows.Forms.Button
    Friend WithEvents ThirtyMinutes As System.Windows.Forms.Button
    Friend WithEvents OneHour As System.Windows.Forms.Button
    Friend WithEvents TwoHours As System.Windows.Forms.Button
    Friend WithEvents FiveMinutes As System.Windows.Forms.Button
    Friend WithEvents ButtonGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ShutdownProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents CancelShutdown As System.Windows.Forms.Button
    Friend WithEvents ShutdownProgressTimer As System.Windows.Forms.Timer
    Friend WithEvents FiveHours As System.Windows.Forms.Button
    Friend WithEvents OneMinute As System.Windows.Forms.Button

End Class
