''' <summary>
''' Drives the Settings window directly: fields are set and OK (Button1) is clicked. Then the values
''' written to the PopMailNotify store and their effect on Form1 are checked.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub UseSslSwitchesThePortAndOkStoresEveryFieldAndChecksMail()
        Start(Sub(form)
                  Dim settings = Forms.Settings
                  settings.use_ssl.Checked = True
                  Assert.Equal("995", settings.port.Text)
                  settings.use_ssl.Checked = False
                  Assert.Equal("110", settings.port.Text)
                  settings.username.Text = "alice"
                  settings.password.Text = "secret"
                  settings.server.Text = "127.0.0.1"
                  settings.port.Text = Dovecot
                  settings.interval.Value = 3
                  settings.duration.Value = 4
                  settings.get_headers.Checked = True
                  ' ShopPopup is never checked, so it is stored as False. The password is read
                  ' back through decrypt because it is stored encrypted.
                  settings.Button1.PerformClick()

                  Assert.False(settings.Visible)
                  Assert.Equal({"alice", "127.0.0.1", Dovecot.ToString(), "False", "3", "4", "False", "True"},
                               {"Username", "Server", "Port", "UseSSL", "Interval", "Duration", "ShopPopup", "GetHeaders"}.Select(Function(key) GetSetting("PopMailNotify", "Settings", key)))
                  Assert.Equal("secret", form.decrypt(GetSetting("PopMailNotify", "Settings", "Password")))
                  Assert.True(form.ShowEmailsToolStripMenuItem.Enabled)
                  ' Interval is in minutes: 3 × 60000 = 180000 ms.
                  Assert.Equal(180000.0, form.Timer1.Interval)
                  Assert.Equal("You have  2 unread Emails.", form.NotifyIcon1.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub ThePasswordIsStoredEncryptedAndLoadsBackAsPlainText()
        Start(Sub(form)
                  Forms.Settings.password.Text = "secret"
                  Forms.Settings.Button1.PerformClick()
                  Dim stored = GetSetting("PopMailNotify", "Settings", "Password", "")
                  Assert.NotEqual("", stored)
                  Assert.DoesNotContain("secret", stored)
              End Sub)
        ' This second run calls no Store, so the saved settings remain. Its new thread gets a new
        ' Settings instance, so the password text must come from loading and decrypting the store.
        OnUi(Sub()
                 Forms.Settings.Show()
                 Assert.Equal("secret", Forms.Settings.password.Text)
             End Sub)
    End Sub
End Class
