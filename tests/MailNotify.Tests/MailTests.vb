''' <summary>
''' Runs the mail check end to end. Each case stores a mailbox with Start, and Form1 checks mail
''' when it is shown. The case then reads the tray icon, its tooltip and any Alert popups. The Alice
''' array holds key/value pairs for one account, and cases append more pairs with Concat.
''' </summary>
Public Class MailTests
    Private ReadOnly Alice As String() = {"Username", "alice", "Password", "secret", "Server", "127.0.0.1", "Port", Dovecot}

    ''' <summary>
    ''' Only visible Alerts count, so a popup that has closed or hidden itself drops out.
    ''' </summary>
    Private Function Popups() As Global.MailNotify.Alert()
        Return Application.OpenForms.OfType(Of Global.MailNotify.Alert).Where(Function(alert) alert.Visible).ToArray()
    End Function

    ''' <summary>
    ''' Splitting with RemoveEmptyEntries and rejoining drops blank lines, so "A" vbCrLf vbCrLf "B"
    ''' becomes "A" vbCrLf "B".
    ''' </summary>
    Private Function Headers(ByVal headerLines As String) As String
        Return String.Join(vbCrLf, headerLines.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    <Fact>
    Public Sub ASecondCheckFindsNothingNew()
        Start(Sub(form)
                  Assert.Equal("You have  2 new Emails.", Popups().Single().NbrEmails.Text)
                  ' Disposing the first popup means the check that follows sees only what the
                  ' second check opened.
                  Popups().Single().Dispose()
                  form.checkEmail()
                  Assert.Empty(Popups())
                  Assert.Equal("You have  2 unread Emails.", form.NotifyIcon1.Text)
                  Assert.True(IconIs(form, "unreadIcon"))
              End Sub, Alice.Concat({"ShopPopup", "True"}).ToArray())
    End Sub

    ''' <summary>
    ''' Both passwords run against the same account, and each must end in a successful check showing
    ''' 2 unread.
    ''' </summary>
    <Theory>
    <InlineData("apopsecret")>
    <InlineData("secret")>
    Public Sub ApopIsTriedFirstAndUserPassWhenItIsRefused(ByVal password As String)
        Start(Sub(form) Assert.Equal("You have  2 unread Emails.", form.NotifyIcon1.Text),
              "Username", "mnuser", "Password", password, "Server", "127.0.0.1", "Port", Mailutils)
    End Sub

    <Fact>
    Public Sub TheStoredPortOfAnSslServerIsKept()
        ' With UseSSL stored, the stored port must be used rather than the 995 the settings
        ' checkbox sets.
        Start(Sub(form) Assert.Equal("You have  2 unread Emails.", form.NotifyIcon1.Text),
              "Username", "alice", "Password", "secret", "Server", "localhost", "UseSSL", "True", "Port", DovecotSsl)
    End Sub

    <Fact>
    Public Sub GetHeadersShowsFromAndTheDecodedSubjects()
        Start(Sub(form)
                  ' Subjects must appear as decoded text, and Headers drops any blank lines
                  ' between the entries.
                  Assert.Equal("From:  Alice <alice@localhost>" & vbCrLf & "Subject: Grüße aus Köln" & vbCrLf &
                               "From:  Bob <bob@localhost>" & vbCrLf & "Subject: Café au lait",
                               Headers(Popups().Single().Label1.Text))
              End Sub, Alice.Concat({"ShopPopup", "True", "GetHeaders", "True"}).ToArray())
    End Sub

    <Fact>
    Public Sub ShowEmailsGivesTheUnreadCountAndTheHeadersKept()
        Start(Sub(form)
                  ' ShopPopup is not stored here, so the startup check opens no popup.
                  Assert.Empty(Popups())
                  form.ShowEmailsToolStripMenuItem.PerformClick()
                  Assert.Equal("You have  2 unread Emails.", Popups().Single().NbrEmails.Text)
                  ' Two messages give four lines: a From and a Subject for each.
                  Assert.Equal(4, Headers(Popups().Single().Label1.Text).Split({vbCrLf}, StringSplitOptions.None).Length)
              End Sub, Alice.Concat({"GetHeaders", "True"}).ToArray())
    End Sub

    <Fact>
    Public Sub ClearNotificationCountsEveryMessageAsRead()
        Start(Sub(form)
                  form.ClearNotificationToolStripMenuItem.PerformClick()
                  Assert.True(IconIs(form, "normalIcon"))
                  Assert.Equal("MailNotify", form.NotifyIcon1.Text)
                  form.ShowEmailsToolStripMenuItem.PerformClick()
                  Assert.Equal("You have  0 unread Emails.", Popups().Single().NbrEmails.Text)
                  Assert.Equal("", Popups().Single().Label1.Text)
              End Sub, Alice.Concat({"GetHeaders", "True"}).ToArray())
    End Sub

    <Fact>
    Public Sub AClosedServerGivesTheErrorIconTooltipAndPopup()
        ' Port 11119 is not one of the module's server ports, and the check is expected to end on
        ' the error path.
        Start(Sub(form)
                  Assert.True(IconIs(form, "errorIcon"))
                  Assert.Equal("There was an error checking your mail.", form.NotifyIcon1.Text)
                  Assert.Equal("Error", Popups().Single().Text)
              End Sub, "Username", "alice", "Password", "secret", "Server", "127.0.0.1", "Port", "11119", "ShopPopup", "True")
    End Sub

    <Fact>
    Public Sub ARefusedLoginGivesTheErrorAtOnce()
        Dim started As Date = Now
        Start(Sub(form)
                  Assert.True(IconIs(form, "errorIcon"))
                  Assert.StartsWith("There was an error", form.NotifyIcon1.Text)
              End Sub, "Username", "alice", "Password", "wrong", "Server", "127.0.0.1", "Port", Dovecot)
        ' The limit is well under OnUi's 60 seconds, so a retry or a long wait after the refusal
        ' fails the test.
        Assert.True(Now < started.AddSeconds(15))
    End Sub

    <Fact>
    Public Sub ThePopupClosesAfterItsDuration()
        Start(Sub(form)
                  Dim popup = Popups().Single()
                  Assert.Equal("You have  2 new Emails.", popup.NbrEmails.Text)
                  ' Duration 1 gives the Alert a 1000 ms interval. Pumping for 2 s lets the Tick
                  ' run, since nothing else handles events on this thread while check runs.
                  Pump(2)
                  Assert.False(popup.Visible)
              End Sub, Alice.Concat({"ShopPopup", "True", "Duration", "1"}).ToArray())
    End Sub
End Class
