<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs each test as the program runs: on an STA thread of its own, so that My.Forms gives it fresh
' default instances of Form1 and Settings, with the settings store emptied first.
Friend Module Program
    Public Const Dovecot As Integer = 11110
    Public Const DovecotSsl As Integer = 11995
    Public Const Mailutils As Integer = 11111

    Public ReadOnly Property Forms As Global.MailNotify.My.MyProject.MyForms
        Get
            Return Global.MailNotify.My.MyProject.Forms
        End Get
    End Property

    Public Sub Store(ByVal ParamArray settings() As String)
        Try
            DeleteSetting("PopMailNotify")
        Catch ex As ArgumentException
        End Try
        For i As Integer = 0 To settings.Length - 1 Step 2
            Dim value As String = settings(i + 1)
            If settings(i) = "Password" Then value = Forms.Form1.encrypt(value)
            SaveSetting("PopMailNotify", "Settings", settings(i), value)
        Next
    End Sub

    ' Stores the settings for a mailbox, starts Form1 as Main does, and hands it to check.
    Public Sub Start(ByVal check As Action(Of Global.MailNotify.Form1), ByVal ParamArray settings() As String)
        OnUi(Sub()
                 Store(settings)
                 Forms.Form1.Show()
                 check(Forms.Form1)
             End Sub)
    End Sub

    Public Sub OnUi(ByVal body As Action, Optional ByVal seconds As Integer = 60)
        Dim failure As Exception = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     Finally
                                         If Forms.m_Form1 IsNot Nothing Then Forms.m_Form1.Timer1.Stop()
                                         For Each form As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                             form.Dispose()
                                         Next
                                     End Try
                                 End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        Assert.True(thread.Join(seconds * 1000), "the program did not return within " & seconds & " s")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ' Lets the forms handle their events for the given time.
    Public Sub Pump(ByVal seconds As Double)
        Dim until As Date = Now.AddSeconds(seconds)
        While Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    Public Function IconIs(ByVal form As Global.MailNotify.Form1, ByVal name As String) As Boolean
        Return form.NotifyIcon1.Icon Is GetType(Global.MailNotify.Form1).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
    End Function
End Module
