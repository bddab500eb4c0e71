Imports System.Text.RegularExpressions

Namespace EMP
''' <summary>
''' Reads the POP3 mailbox of the settings and handles the messages that contain one of the words
''' of the chosen mode (comma separated, whole words in any case, in the subject or the body):
''' bounce mode unsubscribes the contacts named in bounce messages, unsubscribe mode unsubscribes
''' the senders, subscribe mode adds the senders as contacts of GroupNum. Handled messages are
''' deleted from the mailbox, others are left. The check runs when the window opens and again on
''' Check.
''' </summary>
Public Class frmUnsubscribe
    Private Enum enumMode
        Bounce
        Unsubscribe
        Subscribe
    End Enum

    Private clsDB As New Database
    Private intMode As enumMode = enumMode.Unsubscribe
    Private intGroupNum As Integer

    ''' <summary>
    ''' The group new subscribers go into.
    ''' </summary>
    Public Property GroupNum() As Integer
        Get
            Return intGroupNum
        End Get
        Set(ByVal value As Integer)
            intGroupNum = value
        End Set
    End Property

    Public Sub SetBounceMode()
        intMode = enumMode.Bounce
        Me.Text = "    Bounce Check"
    End Sub

    Public Sub SetUnsubscribeMode()
        intMode = enumMode.Unsubscribe
        Me.Text = "    Unsubscribe Check"
    End Sub

    Public Sub SetSubscribeMode()
        intMode = enumMode.Subscribe
        Me.Text = "    Subscribe Check"
    End Sub

    Private Sub frmUnsubscribe_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        CheckMail()
    End Sub

    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        CheckMail()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub SetStatus(ByVal strText As String)
        lblStatus.Text = strText
        lblStatus.Refresh()
        Application.DoEvents()
    End Sub

    Private Sub CheckMail()
        Dim clsSettings As Settings = clsDB.GetSettings
        Dim mailman As New Chilkat.MailMan
        Dim bundle As Chilkat.EmailBundle
        Dim email As Chilkat.Email
        Dim strWords As String
        Dim arrEmails As New ArrayList
        Dim strText As String
        Dim i As Integer

        lstEmails.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        SetStatus("Connecting to " & clsSettings.POP3Server & "...")

        mailman.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")
        mailman.MailHost = clsSettings.POP3Server
        mailman.MailPort = clsSettings.PopPort
        mailman.PopUsername = clsSettings.PopUserName
        mailman.PopPassword = clsSettings.PopPassword
        mailman.PopSsl = clsSettings.POPSSL
        mailman.ConnectTimeout = clsSettings.SMTPTimeout

        Select Case intMode
            Case enumMode.Bounce
                strWords = clsSettings.BouceBackWords
            Case enumMode.Subscribe
                strWords = clsSettings.SubscribeWords
            Case Else
                strWords = clsSettings.UnsubscribeWords
        End Select

        bundle = mailman.CopyMail()
        If bundle Is Nothing Then
            mailman.Pop3EndSession()
            Me.Cursor = Cursors.Default
            SetStatus("Cannot read the mailbox. Please check the POP settings.")
            Exit Sub
        End If

        For i = 0 To bundle.MessageCount - 1
            email = bundle.GetEmail(i)
            strText = email.Subject & vbCrLf & email.Body
            If blnHasWord(strText, strWords) Then
                For Each strEmail As String In GetAddresses(email, strText)
                    ' Only known contacts can be unsubscribed; anyone can subscribe.
                    If Not arrEmails.Contains(strEmail) AndAlso _
                        (intMode = enumMode.Subscribe OrElse clsDB.GetContactIDByEmailAddress(strEmail) > 0) Then
                        arrEmails.Add(strEmail)
                    End If
                Next
                mailman.DeleteEmail(email)
            End If
        Next
        mailman.Pop3EndSession()

        For Each strEmail As String In arrEmails
            lstEmails.Items.Add(strEmail)
            Select Case intMode
                Case enumMode.Subscribe
                    Dim clsContact As New Contact
                    clsContact.Email = strEmail
                    clsContact.GroupID = intGroupNum
                    clsDB.SaveContact(clsContact)
                Case Else
                    clsDB.UnsubscribeByEmail(strEmail)
            End Select
        Next

        Select Case intMode
            Case enumMode.Bounce
                clsDB.UpdateCampaignStats(arrEmails, "B")
                clsDB.UpdateGroupStats(arrEmails, "B")
                SetStatus(arrEmails.Count & " bounced e-mail address(es) found and unsubscribed.")
            Case enumMode.Unsubscribe
                ' The group statistics mark unsubscribes with "S", the campaign statistics with "U".
                clsDB.UpdateCampaignStats(arrEmails, "U")
                clsDB.UpdateGroupStats(arrEmails, "S")
                SetStatus(arrEmails.Count & " unsubscribe request(s) found and unsubscribed.")
            Case enumMode.Subscribe
                SetStatus(arrEmails.Count & " new subscriber(s) added.")
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The addresses a message is about: in a bounce report every address in it except its sender's
    ''' (the mail server), otherwise the sender.
    ''' </summary>
    Private Function GetAddresses(ByVal email As Chilkat.Email, ByVal strText As String) As ArrayList
        Dim arr As New ArrayList
        If intMode = enumMode.Bounce Then
            For Each m As Match In Regex.Matches(strText, "[\w.+-]+@[\w-]+(\.[\w-]+)+")
                If Not m.Value.Equals(email.FromAddress, StringComparison.OrdinalIgnoreCase) Then arr.Add(m.Value)
            Next
        Else
            arr.Add(email.FromAddress)
        End If
        Return arr
    End Function

    ''' <summary>
    ''' True when the text holds one of the comma-separated words as a whole word, in any case, so
    ''' "Subscribe" does not match "Unsubscribe". No words match nothing.
    ''' </summary>
    Private Function blnHasWord(ByVal strText As String, ByVal strWords As String) As Boolean
        For Each strWord As String In strWords.Split(","c)
            If strWord.Trim <> "" AndAlso Regex.IsMatch(strText, "\b" & Regex.Escape(strWord.Trim) & "\b", RegexOptions.IgnoreCase) Then
                Return True
            End If
        Next
        Return False
    End Function
End Class
End Namespace
