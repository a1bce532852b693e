''' <summary>
''' Checks start-up: what Form1 shows with and without a stored mailbox, and that Exit makes Main
''' return.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub WithNothingStoredStartShowsTheSettingsWindow()
        Start(Sub(form)
                  Assert.True(Forms.Settings.Visible)
                  Assert.Equal("MailNotify", form.NotifyIcon1.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub WithAMailboxStoredStartChecksMailAndStartsTheTimerAtTheStoredInterval()
        Start(Sub(form)
                  Assert.False(Forms.Settings.Visible)
                  Assert.Equal("You have  2 unread Emails.", form.NotifyIcon1.Text)
                  Assert.True(form.Timer1.Enabled)
                  ' An interval of 2 minutes gives 2 × 60000 = 120000 ms.
                  Assert.Equal(120000.0, form.Timer1.Interval)
              End Sub, "Username", "alice", "Password", "secret", "Server", "127.0.0.1", "Port", Dovecot, "Interval", "2")
    End Sub

    <Fact>
    Public Sub ExitFromTheMenuEndsTheProgram()
        OnUi(Sub()
                 Store()
                 ' Main blocks in its message loop, so the Exit click is queued as a timer tick
                 ' that runs inside that loop half a second later.
                 Dim click As New Windows.Forms.Timer With {.Interval = 500}
                 AddHandler click.Tick, Sub()
                                            click.Stop()
                                            Forms.Form1.ExitToolStripMenuItem.PerformClick()
                                        End Sub
                 click.Start()
                 ' Main must return within the 20 seconds passed to OnUi.
                 Global.MailNotify.Form1.Main()
             End Sub, 20)
    End Sub
End Class
