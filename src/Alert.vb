''' <summary>
''' Popup that closes itself once Timer1 ticks after the popup duration, or at once when Button1 is
''' clicked.
''' </summary>
Public Class Alert

    Private Sub Alert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The popup closes itself after "Popup Duration (seconds)".
        Timer1.Interval = Settings.duration.Value * 1000
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopped before closing so the tick fires only once per popup.
        Timer1.Stop()
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
