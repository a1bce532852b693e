''' <summary>
''' Loads the mail account, polling and popup options from the per-user Visual Basic settings store
''' under "PopMailNotify", and writes them back when Button1 is clicked. The password goes through
''' Form1.decrypt on load and Form1.encrypt on save. Closing only hides the form, so one instance
''' keeps its values between showings. Saving also applies the new options to Form1 and starts a
''' mail check at once.
''' </summary>
Public Class Settings

    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' GetSetting returns a string that is converted implicitly to the integer position, and
        ' "0" puts a first-run form at the screen's top-left.
        Me.Left = GetSetting("PopMailNotify", "Form Location", "Left", "0")
        Me.Top = GetSetting("PopMailNotify", "Form Location", "Top", "0")

        username.Text = GetSetting("PopMailNotify", "Settings", "Username", "")
        password.Text = Form1.decrypt(GetSetting("PopMailNotify", "Settings", "Password", ""))
        server.Text = GetSetting("PopMailNotify", "Settings", "Server", "")
        ' UseSSL comes first: a stored true fires the SSL handler, and the stored port then replaces its 995.
        use_ssl.Checked = GetSetting("PopMailNotify", "Settings", "UseSSL", "false")
        port.Text = GetSetting("PopMailNotify", "Settings", "Port", "110")
        interval.Value = GetSetting("PopMailNotify", "Settings", "Interval", "5")
        duration.Value = GetSetting("PopMailNotify", "Settings", "Duration", "10")
        show_popup.Checked = GetSetting("PopMailNotify", "Settings", "ShopPopup", "false")
        get_headers.Checked = GetSetting("PopMailNotify", "Settings", "GetHeaders", "false")

    End Sub

    Private Sub Settings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Hide()
        ' Cancelling the close keeps the instance alive so Form1 can show it again.
        e.Cancel = True
    End Sub

    Private Sub use_ssl_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles use_ssl.CheckedChanged
        If use_ssl.Checked Then
            ' Each toggle replaces any custom port with the protocol's default port.
            port.Text = "995"
        Else
            port.Text = "110"
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Visible = False

        SaveSetting("PopMailNotify", "Form Location", "Left", Left)
        SaveSetting("PopMailNotify", "Form Location", "Top", Top)

        SaveSetting("PopMailNotify", "Settings", "Username", username.Text)
        SaveSetting("PopMailNotify", "Settings", "Password", Form1.encrypt(password.Text))
        SaveSetting("PopMailNotify", "Settings", "Server", server.Text)
        SaveSetting("PopMailNotify", "Settings", "Port", port.Text)
        SaveSetting("PopMailNotify", "Settings", "UseSSL", use_ssl.Checked)
        SaveSetting("PopMailNotify", "Settings", "Interval", interval.Value)
        SaveSetting("PopMailNotify", "Settings", "Duration", duration.Value)
        SaveSetting("PopMailNotify", "Settings", "ShopPopup", show_popup.Checked)
        SaveSetting("PopMailNotify", "Settings", "GetHeaders", get_headers.Checked)

        If get_headers.Checked = False Then
            Form1.ShowEmailsToolStripMenuItem.Enabled = False
        Else
            Form1.ShowEmailsToolStripMenuItem.Enabled = True
        End If

        ' The setting is in minutes and the timer uses milliseconds, so 5 becomes 5 × 1000 × 60 =
        ' 300000.
        Form1.Timer1.Interval = interval.Value * 1000 * 60
        ' Checks now instead of waiting a full interval.
        Form1.checkEmail()

    End Sub
End Class
