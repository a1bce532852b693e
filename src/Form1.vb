Imports System.IO
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the most recent Alert created by doPopup. Each popup replaces it, so code that fills
    ''' Label1 after doPopup is writing to the window just shown.
    ''' </summary>
    Private Notification As Alert
    ''' <summary>
    ''' Maps each message UID reported by UIDL to an unread flag. A new UID is added as True.
    ''' clearNotifications sets every flag to False but never removes keys, so UIDs already seen are
    ''' not reported as new again.
    ''' </summary>
    Private dictionary As New Hashtable
    ''' <summary>
    ''' Header text ("From:"/"Subject:" pairs) gathered across checks. It grows with each check that
    ''' finds new mail and is emptied only by clearNotifications.
    ''' </summary>
    Private AllMailHeaders As String = ""

    'Icons
    Private normalIcon As Icon
    Private unreadIcon As Icon
    Private errorIcon As Icon
    ''' <summary>
    ''' Captured once at load so the tray tooltip can be restored after an unread or error message.
    ''' </summary>
    Private originalTooltip As String

    'encryption key
    Private passPhrase As String = "YOUR_PASSPHRASE"  ' can be any string
    ''' <summary>
    ''' Both values are passed to RijndaelEnhanced by encrypt and decrypt, so a stored password
    ''' decrypts only while these stay the same as when it was saved.
    ''' </summary>
    Private initVector As String = "<init-vector-16>" ' must be 16 bytes

    'locks
    Private Shared locker = New Object

    <STAThread()> _
    Public Shared Sub Main()
        ' Runs the default instance of this form on the STA thread that Windows Forms and the tray
        ' icon need.
        Application.Run(Form1)
    End Sub

    ''' <summary>
    ''' Loads the saved settings into the Settings form, sets up the tray icon, and starts polling
    ''' only when the account fields are filled in.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.ShowInTaskbar = False

        Settings.username.Text = GetSetting("PopMailNotify", "Settings", "Username", "")
        ' The password is stored encrypted. An empty stored value skips the cipher because decrypt
        ' returns "" at once.
        Settings.password.Text = decrypt(GetSetting("PopMailNotify", "Settings", "Password", ""))
        Settings.server.Text = GetSetting("PopMailNotify", "Settings", "Server", "")
        ' Stored flags are strings such as "True" or "false". CBool throws on any other text,
        ' which would stop the load.
        Settings.use_ssl.Checked = CBool(GetSetting("PopMailNotify", "Settings", "UseSSL", "false"))
        Settings.port.Text = GetSetting("PopMailNotify", "Settings", "Port", "110")
        Settings.interval.Value = CInt(GetSetting("PopMailNotify", "Settings", "Interval", "5"))
        Settings.duration.Value = CInt(GetSetting("PopMailNotify", "Settings", "Duration", "10"))
        Settings.show_popup.Checked = CBool(GetSetting("PopMailNotify", "Settings", "ShopPopup", "false"))
        Settings.get_headers.Checked = CBool(GetSetting("PopMailNotify", "Settings", "GetHeaders", "false"))

        normalIcon = GetEmbeddedIcon("MailNotify.e-mail2.ico")
        unreadIcon = GetEmbeddedIcon("MailNotify.E-mail.ico")
        errorIcon = GetEmbeddedIcon("MailNotify.Error.ico")
        originalTooltip = NotifyIcon1.Text
        NotifyIcon1.Icon = normalIcon
        NotifyIcon1.Visible = True

        ' The menu entry that lists received headers only has content when header fetching is on.
        If Not Settings.get_headers.Checked Then
            ShowEmailsToolStripMenuItem.Enabled = False
        Else
            ShowEmailsToolStripMenuItem.Enabled = True
        End If

        'kick-off start up
        If Len(Settings.username.Text) > 0 And Len(Settings.password.Text) > 0 And Len(Settings.server.Text) > 0 Then
            ' Checks once right away, then every Interval minutes. If username, password or server
            ' is empty, no polling starts and the settings window is shown instead.
            checkEmail()
            ' The interval setting is in minutes, and Timer1 takes milliseconds. For example, 5
            ' becomes 5 * 1000 * 60 = 300000.
            Timer1.Interval = Settings.interval.Value * 1000 * 60
            Timer1.Start()
        Else 'show setting page
            Settings.Show()
        End If
    End Sub


    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Cancelling the close keeps the process and tray icon alive. Exiting goes through
        ' ExitToolStripMenuItem_Click instead.
        Me.Hide()
        e.Cancel = True
    End Sub 'Form_Closing


    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles NotifyIcon1.DoubleClick
        showNewEmailsPopupWindow()
    End Sub

    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        checkEmail()
    End Sub

    ''' <summary>
    ''' Wraps the whole POP3 session. Any exception from connecting, SSL, parsing or decoding ends
    ''' up as the generic error icon, tooltip and popup.
    ''' </summary>
    Public Sub checkEmail()
        Try
            doCheckEmail()
        Catch ex As Exception
            showError("There was an error checking your mail.")
        End Try
    End Sub

    ''' <summary>
    ''' Opens one POP3 session, logs in, lists message UIDs, marks new ones in dictionary,
    ''' optionally fetches their headers, then updates the tray icon and popup. Each command's reply
    ''' line is checked with CheckError before the next command is sent.
    ''' </summary>
    Private Sub doCheckEmail()
        'lock to only allow one access by thread for it to proccess the mails.
        SyncLock locker
            ' Resetting to normalIcon here lets the end of this method tell whether showError ran
            ' during this pass.
            NotifyIcon1.Icon = normalIcon
            Dim s As String

            Dim client As New TcpClient

            Dim network As NetworkStream

            Dim ssl As System.Net.Security.SslStream = Nothing
            Dim NewHeaders As String = ""

            client.Connect(Settings.server.Text, Integer.Parse(Settings.port.Text))
            network = client.GetStream()
            Dim out As StreamWriter
            Dim read As StreamReader
            If Settings.use_ssl.Checked Then
                ' The SSL stream wraps the same socket stream, and all reads and writes then go
                ' through it. The server name passed in is the one checked against the
                ' certificate.
                ssl = New System.Net.Security.SslStream(client.GetStream, False)

                ssl.AuthenticateAsClient(Settings.server.Text)
                out = New StreamWriter(ssl)
                read = New StreamReader(ssl)
            Else
                out = New StreamWriter(network)
                read = New StreamReader(network)
            End If

            ' The server greeting. Its content decides between APOP and USER/PASS login.
            s = read.ReadLine()
            Dim nbUnreadEmails As Integer
            Dim newlyArrivedEmailsIndex As New ArrayList
            Dim nbNewlyArrivedEmails As Integer

            ' The APOP path is taken only when the greeting carries a timestamp such as
            ' <1896.697170952@host>. Otherwise plain USER/PASS is used.
            If Not CheckError(s) And Regex.IsMatch(s, "<\d+\.\d+@[^>]+>") Then
                Dim match As Match = Regex.Match(s, "<\d+\.\d+@[^>]+>")
                Dim timestamp As String = match.Value
                ' The APOP digest is the lowercase hex MD5 of the greeting's timestamp followed by
                ' the password, so the password itself is not sent.
                Dim digest As String = getMd5Hash(timestamp & Settings.password.Text)
                ' Send APOP Request.
                out.WriteLine(String.Format("APOP {0} {1}", Settings.username.Text, digest))
                out.Flush()
                s = read.ReadLine()
                ' If APOP is rejected, it falls back to USER/PASS on the same connection. If USER
                ' is also rejected, s keeps the -ERR line, so the STAT and UIDL steps below are
                ' skipped.
                If CheckError(s) Then
                    ' Send Standard Request.
                    out.WriteLine(String.Format("USER {0}", Settings.username.Text))
                    out.Flush()
                    s = read.ReadLine()
                    If Not CheckError(s) Then
                        out.WriteLine(String.Format("PASS {0}", Settings.password.Text))
                        out.Flush()
                        s = read.ReadLine()
                    Else
                        showError("There was an error Logging Into your mailbox.")
                    End If
                End If
            ElseIf Not CheckError(s) Then
                ' Send Standard Request.
                out.WriteLine(String.Format("USER {0}", Settings.username.Text))
                out.Flush()
                s = read.ReadLine()
                If Not CheckError(s) Then
                    out.WriteLine(String.Format("PASS {0}", Settings.password.Text))
                    out.Flush()
                    s = read.ReadLine()
                Else
                    showError("There was an error Logging Into your mailbox.")
                End If
            End If

            'get number of emails in inbox
            If Not CheckError(s) Then
                ' Issue Unread Count.
                out.WriteLine("STAT ")
                ' The STAT reply is only checked for -ERR. Its counts are not used. Unread numbers
                ' come from UIDL.
                out.Flush()
                s = read.ReadLine()
            Else
                showError("There was an error Logging Into your mailbox.")
            End If
            'get currently unread emails
            If Not CheckError(s) Then
                ' Issue Unread Count.
                out.WriteLine("UIDL ")
                out.Flush()
                ' First line of the multi-line UIDL reply. The listing that follows ends with a
                ' line holding only ".".
                s = read.ReadLine()
                If Not CheckError(s) Then

                    'get number of newly arrived emails  
                    Do
                        ' Read Unread Count.
                        s = read.ReadLine()

                        If s = "." Then Exit Do
                        ' Parse Unread Count.
                        Dim ss() As String = s.Split(" "c)
                        ' Each listing line is "msgnum uid", for example "2 abc123" gives
                        ' ss(0)="2" and ss(1)="abc123". A line without a space makes ss(1) throw,
                        ' which checkEmail reports as an error.
                        If Not dictionary.ContainsKey(ss(1)) Then

                            dictionary.Add(ss(1), True)

                            ' The message number is kept for the TOP requests below. It only holds
                            ' within this session.
                            newlyArrivedEmailsIndex.Add(ss(0))

                            nbNewlyArrivedEmails += 1
                        End If
                    Loop
                End If

                'get number of unread emails.  
                For Each key As String In dictionary.Keys
                    'if ss(1) is in the Dictionary, we check it has been read.  If it has, then it's flag in the dictionary should be false
                    If dictionary(key) = True Then
                        ' Counts every True entry in dictionary, including UIDs from earlier
                        ' checks that have not been cleared, not just the ones listed in this
                        ' session.
                        nbUnreadEmails += 1
                    End If
                Next

                'get mail header of the new messages
                If Settings.get_headers.Checked Then

                    ' TOP n 0 asks for the headers of message n with no body lines. The reply is
                    ' read until the lone "." line.
                    For Each key As String In newlyArrivedEmailsIndex
                        ' Get headers for each mail.
                        out.WriteLine("TOP " & key & " 0")
                        out.Flush()
                        s = read.ReadLine()

                        If Not CheckError(s) Then
                            ' Read Headers.
                            Dim fromMail As String = "Unknown"
                            Dim subjectMail As String = ""
                            Do
                                s = read.ReadLine()
                                If s = "." Then Exit Do
                                ' Only lines that begin with the field name count. Mid$ skips the
                                ' name, for example "From:" is 5 characters so the text starts at
                                ' character 6, and "Subject:" is 8 so it starts at 9.
                                If InStr(s, "From:") = 1 Then fromMail = DecodeString(Mid$(s, 6))
                                If InStr(s, "Subject:") = 1 Then subjectMail = DecodeString(Mid$(s, 9))

                            Loop

                            ' A message whose header lacks From keeps "Unknown", and one without
                            ' Subject gets an empty subject.
                            NewHeaders = NewHeaders + "From: " + fromMail + vbCrLf
                            NewHeaders = NewHeaders + "Subject: " + subjectMail + vbCrLf + vbCrLf

                        End If
                    Next
                End If
            Else
                showError("There was an error checking your mail.")
            End If


            ' QUIT is sent even after login or listing errors. Then the writer, reader, SSL stream
            ' and socket are closed.
            out.WriteLine("Quit ")
            out.Flush()

            out.Close()
            read.Close()


            If Settings.use_ssl.Checked Then
                ssl.Close()
            End If

            network.Close()
            client.Close()


            If nbUnreadEmails > 0 Then
                NotifyIcon1.Icon = unreadIcon
                NotifyIcon1.Text = "You have " & Str(nbUnreadEmails) & " unread Emails."
            ElseIf NotifyIcon1.Icon Is normalIcon Then 'an error keeps its message as tooltip
                NotifyIcon1.Text = originalTooltip
            End If

            If nbNewlyArrivedEmails > 0 Then
                doPopup("You have " & Str(nbNewlyArrivedEmails) & " new Emails.")
                ' doPopup creates a new Alert only when popups are on. This guard keeps Label1
                ' from being written to a missing or older window.
                If Settings.show_popup.Checked Then
                    Notification.Label1.Text = NewHeaders
                End If
                ' Headers are appended whether or not popups are shown, so
                ' showNewEmailsPopupWindow can list them later.
                AllMailHeaders = AllMailHeaders & NewHeaders

            End If

        End SyncLock
    End Sub

    ''' <summary>
    ''' Puts the message in the tooltip and the error icon in the tray. The popup appears only if
    ''' popups are enabled, since force is not set.
    ''' </summary>
    Private Sub showError(ByVal Msg As String)
        NotifyIcon1.Text = Msg
        NotifyIcon1.Icon = errorIcon
        doPopup(Msg, True)
    End Sub
    Private Function CheckError(ByVal Msg As String) As Boolean
        CheckError = False
        ' IndexOf returns -1 or more, so the "+OK" test always passes. The result is True exactly
        ' when "-ERR" appears anywhere in the line. A Nothing line, from a closed stream, throws
        ' here.
        If Msg.IndexOf("+OK") >= -1 AndAlso Msg.IndexOf("-ERR") >= 0 Then
            CheckError = True
        End If
    End Function

    Private Sub doPopup(ByVal Msg As String, Optional ByVal err As Boolean = False, Optional ByVal force As Boolean = False)
        ' Without force, nothing happens while popups are disabled. showNewEmailsPopupWindow
        ' passes force to show its window anyway.
        If Not Settings.show_popup.Checked And Not force Then
            Exit Sub
        End If
        ' A new Alert is built on every call. Its size and visible parts depend on error mode and
        ' on whether headers are fetched.
        Notification = New Alert()
        If err Then
            Notification.Width = 343
            Notification.Height = 80
            Notification.NbrEmails.Width = 311
            Notification.Label1.Visible = False

            Notification.Text = "Error"
            Notification.Button1.Visible = False
            Notification.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog


        Else
            ' The larger, resizable layout shows Label1, where the header text is written after
            ' this call returns.
            If Settings.get_headers.Checked Then
                Notification.Width = 442
                Notification.Height = 229
                Notification.NbrEmails.Width = 416
                Notification.Label1.Visible = True
                Notification.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Else
                Notification.Width = 343
                Notification.Height = 92
                Notification.NbrEmails.Width = 311
                Notification.Label1.Visible = False
                Notification.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
            End If
            Notification.Button1.Visible = True

            Notification.Text = "New Emails"

        End If
        Notification.NbrEmails.Text = Msg

        Notification.Show()
    End Sub

    ''' <summary>
    ''' Hashes the string's bytes in the system default ANSI code page and returns 32 lowercase hex
    ''' characters.
    ''' </summary>
    Private Function getMd5Hash(ByVal input As String) As String
        Dim md5Hasher As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()

        ' Convert the input string to a byte array and compute the hash.
        Dim data As Byte() = md5Hasher.ComputeHash(System.Text.Encoding.Default.GetBytes(input))

        ' Create a new Stringbuilder to collect the bytes
        ' and create a string.
        Dim sBuilder As New System.Text.StringBuilder()

        ' Loop through each byte of the hashed data 
        ' and format each one as a hexadecimal string.
        Dim i As Integer
        For i = 0 To data.Length - 1
            ' "x2" keeps two digits per byte, so byte 10 becomes "0a" and the digest length stays
            ' fixed.
            sBuilder.Append(data(i).ToString("x2"))
        Next i
        ' Return the hexadecimal string.
        Return sBuilder.ToString()
    End Function

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NotifyIcon1.Visible = False
        NotifyIcon1.Dispose()
        Application.Exit() 'statement exit the whole program
    End Sub 'MenuItem1_Click

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        clearNotifications()
    End Sub 'MenuItem2_Click

    ''' <summary>
    ''' Marks every known UID as read, resets the tray icon and tooltip, and drops the collected
    ''' headers. The lock keeps this from interleaving with a running doCheckEmail.
    ''' </summary>
    Public Sub clearNotifications()
        Dim i As Integer
        Dim key As String

        'lock to only allow one access by thread for it to proccess the mails.
        SyncLock locker
            NotifyIcon1.Icon = normalIcon
            NotifyIcon1.Text = originalTooltip

            ' VB sizes this array with Count + 1 slots. For example, 3 keys give indexes 0 to 3,
            ' so the last slot stays Nothing.
            Dim keys(dictionary.Keys.Count) As String
            dictionary.Keys.CopyTo(keys, 0)
            For i = 0 To keys.Length - 1
                key = keys(i)
                ' Skips that empty slot. Copying the keys first keeps the loop off the live key
                ' collection while values are written.
                If key <> Nothing Then
                    dictionary(key) = False
                End If
            Next

            AllMailHeaders = ""

        End SyncLock
    End Sub

    'set image for the tray icon
    Public Function GetEmbeddedIcon(ByVal strName As String) As Icon
        ' strName must match the resource's full manifest name, namespace prefix included.
        Return New Icon(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(strName))
    End Function 'GetEmbeddedIcon

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        NotifyIcon1.Visible = False
        NotifyIcon1.Dispose()
        Application.ExitThread() 'ends Main's message loop: Exit would be cancelled by the forms' Closing
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SettingsToolStripMenuItem.Click
        Settings.Show()
    End Sub

    Private Sub ClearNotificationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClearNotificationToolStripMenuItem.Click
        clearNotifications()
    End Sub

    ''' <summary>
    ''' Decodes a header value that is one MIME encoded word, "=?charset?B or Q?text?=". Any other
    ''' value is returned unchanged, without trimming.
    ''' </summary>
    Public Function DecodeString(ByVal StringToDecode As String) As String


        DecodeString = StringToDecode
        StringToDecode = LTrim(RTrim(StringToDecode))
        ' The pattern must span the whole trimmed value, so text mixing plain words with an
        ' encoded word is not decoded.
        Dim matchResults As Match = Regex.Match(StringToDecode, "^=\?([^\?]+)\?([^\?]+)\?(.*)\?=$")
        If matchResults.Success Then
            ' Get the character set of the header.
            Dim strCharacterSet As String = matchResults.Groups(1).Value

            ' Quoted Printable or Base64 encoding.
            Dim strEncoding As String = UCase(matchResults.Groups(2).Value)

            ' The rest of the string is the encoded subject or other header.
            Dim strEncodedSubject As String = matchResults.Groups(3).Value

            ' If the encoding is B, we convert from Base64, if the encoding is
            ' Q, we process the Quoted-Printable text.
            If strEncoding = "B" Then
                ' B: Base64 bytes in the named charset are converted to UTF-8 and read back as
                ' text. An unknown charset name makes GetEncoding throw.
                DecodeString = System.Text.Encoding.UTF8.GetString( _
                    System.Text.Encoding.Convert(System.Text.Encoding.GetEncoding(strCharacterSet), _
                    System.Text.Encoding.UTF8, Me.FromBase64(strEncodedSubject)))
            ElseIf strEncoding = "Q" Then
                ' Change all underline characters to spaces.
                strEncodedSubject = strEncodedSubject.Replace("_", " ")

                ' Change all Hex values to characters.
                Dim objReg As Regex = New Regex("(\=([a-zA-Z0-9][a-zA-Z0-9]))", RegexOptions.IgnoreCase)
                ' Q: each =XX becomes one Latin-1 (code page 28591) character. Latin-1 maps every
                ' byte 0–255 to itself, so GetBytes recovers the raw bytes, which are then read in
                ' the named charset. For example, "Caf=E9" in ISO-8859-1 gives "Café".
                DecodeString = System.Text.Encoding.GetEncoding(strCharacterSet).GetString( _
                    System.Text.Encoding.GetEncoding(28591).GetBytes(objReg.Replace(strEncodedSubject, New MatchEvaluator(AddressOf hexDecodeEvaluator))))
            Else
                ' Any encoding letter other than B or Q is returned with this prefix instead of
                ' being decoded.
                DecodeString = "Invalid Encoding: " & StringToDecode
            End If
        End If
    End Function

    Private Function hexDecodeEvaluator(ByVal match As Match) As String
        Dim strCode As String = match.Groups(2).Value
        ' Group 2 is the two characters after "=". For example, "E9" gives 233. Characters that
        ' are not hex digits make ToInt32 throw.
        Dim intAscii As Int32 = System.Convert.ToInt32(strCode, 16)
        Dim bytes() As Byte = {System.Convert.ToByte(intAscii)}

        ' Keep the byte as one character: DecodeString turns all the bytes into text of their character set.
        Return System.Text.Encoding.GetEncoding(28591).GetString(bytes)

    End Function

    Public Function FromBase64(ByVal base64 As String) As Byte()
        ' Null is rejected before conversion. Malformed Base64 makes Convert.FromBase64String
        ' throw FormatException.
        If base64 Is Nothing Then
            Throw New ArgumentNullException("base64")
        End If

        Return Convert.FromBase64String(base64)
    End Function

    Private Sub ShowEmailsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowEmailsToolStripMenuItem.Click
        showNewEmailsPopupWindow()
    End Sub

    ''' <summary>
    ''' Counts the True entries in dictionary in the same way doCheckEmail does. It then forces a
    ''' popup even when popups are off and fills it with all headers collected since the last clear.
    ''' </summary>
    Private Sub showNewEmailsPopupWindow()
        Dim nbUnreadEmails As Integer = 0
        For Each key As String In dictionary.Keys
            If dictionary(key) = True Then
                nbUnreadEmails = nbUnreadEmails + 1
            End If
        Next
        doPopup("You have " & Str(nbUnreadEmails) & " unread Emails.", False, True)
        ' Set after doPopup because that call replaces Notification. The text is visible only in
        ' the header layout.
        Notification.Label1.Text = AllMailHeaders

    End Sub

    Public Function decrypt(ByVal cipherText As String) As String
        ' An empty string means no password was saved, so it is returned as is rather than passed
        ' to the cipher.
        If Len(cipherText) = 0 Then
            Return ""
        End If
        Dim rijndaelCipher As New RijndaelEnhanced(passPhrase, initVector)
        Return rijndaelCipher.Decrypt(cipherText)
    End Function
    Public Function encrypt(ByVal plainText As String) As String
        ' Instantiate new encryption/decryption object passing key and 
        ' initialization vector (IV)
        Dim rijndaelCipher As New RijndaelEnhanced(passPhrase, initVector)

        ' Uses the same passPhrase and initVector as decrypt, so the output can be stored and
        ' decrypted at the next load.
        Return rijndaelCipher.Encrypt(plainText)
    End Function

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

    End Sub
End Class
