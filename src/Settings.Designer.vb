<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Me.show_popup = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.duration = New System.Windows.Forms.TrackBar
        Me.Label5 = New System.Windows.Forms.Label
        Me.interval = New System.Windows.Forms.TrackBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.port = New System.Windows.Forms.TextBox
        Me.use_ssl = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.password = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.server = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.username = New System.Windows.Forms.TextBox
        Me.get_headers = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        CType(Me.duration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.interval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'show_popup
        '
        Me.show_popup.AutoSize = True
        Me.show_popup.Location = New System.Drawing.Point(195, 115)
        Me.show_popup.Name = "show_popup"
        Me.show_popup.Size = New System.Drawing.Size(143, 17)
        Me.show_popup.TabIndex = 41
        Me.show_popup.Text = "Show Popup Notification"
        Me.show_popup.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(322, 248)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 16)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "30"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(250, 248)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 16)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "20"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(170, 248)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 16)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "10"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(106, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 17)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "1"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(322, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 16)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "10"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(106, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(138, 288)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 31
        Me.Button1.Text = "OK"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 219)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 35)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Popup Duration  (seconds):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'duration
        '
        Me.duration.Location = New System.Drawing.Point(98, 218)
        Me.duration.Maximum = 30
        Me.duration.Minimum = 1
        Me.duration.Name = "duration"
        Me.duration.Size = New System.Drawing.Size(248, 45)
        Me.duration.TabIndex = 30
        Me.duration.Value = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 162)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 32)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Check Interval (minutes):"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'interval
        '
        Me.interval.Location = New System.Drawing.Point(98, 159)
        Me.interval.Minimum = 1
        Me.interval.Name = "interval"
        Me.interval.Size = New System.Drawing.Size(248, 45)
        Me.interval.TabIndex = 28
        Me.interval.Value = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(34, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 23)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Port:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'port
        '
        Me.port.Location = New System.Drawing.Point(98, 85)
        Me.port.Name = "port"
        Me.port.Size = New System.Drawing.Size(60, 20)
        Me.port.TabIndex = 25
        Me.port.Text = "110"
        '
        'use_ssl
        '
        Me.use_ssl.Location = New System.Drawing.Point(178, 85)
        Me.use_ssl.Name = "use_ssl"
        Me.use_ssl.Size = New System.Drawing.Size(104, 24)
        Me.use_ssl.TabIndex = 27
        Me.use_ssl.Text = "Use SSL"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 23)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Password:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'password
        '
        Me.password.Location = New System.Drawing.Point(98, 37)
        Me.password.Name = "password"
        Me.password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.password.Size = New System.Drawing.Size(240, 20)
        Me.password.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 23)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Mail Server:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'server
        '
        Me.server.Location = New System.Drawing.Point(98, 61)
        Me.server.Name = "server"
        Me.server.Size = New System.Drawing.Size(240, 20)
        Me.server.TabIndex = 24
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 23)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Username:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'username
        '
        Me.username.Location = New System.Drawing.Point(98, 13)
        Me.username.Name = "username"
        Me.username.Size = New System.Drawing.Size(240, 20)
        Me.username.TabIndex = 21
        '
        'get_headers
        '
        Me.get_headers.AutoSize = True
        Me.get_headers.Location = New System.Drawing.Point(98, 115)
        Me.get_headers.Name = "get_headers"
        Me.get_headers.Size = New System.Drawing.Size(86, 17)
        Me.get_headers.TabIndex = 42
        Me.get_headers.Text = "Get Headers"
        Me.get_headers.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(20, 320)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(322, 14)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "Copyright © 2009     Jane Doe - jdoe@mail.example"
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 334)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.get_headers)
        Me.Controls.Add(Me.show_popup)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.duration)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.interval)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.port)
        Me.Controls.Add(Me.use_ssl)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.password)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.server)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.username)
        Me.Name = "Settings"
        Me.Text = "Settings"
        CType(Me.duration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.interval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents show_popup As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents duration As System.Windows.Forms.TrackBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents interval As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents port As System.Windows.Forms.TextBox
    Friend WithEvents use_ssl As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents password As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents server As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents username As System.Windows.Forms.TextBox
    Friend WithEvents get_headers As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
