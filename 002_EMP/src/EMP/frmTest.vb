' Checks a connection to a POP3 or SMTP server with a Chilkat MailMan and lists the results in
' lstResults. The caller sets the public settings fields, then calls doPOPtest or doSMTPtest. Each
' test copies those fields onto the one shared mailman and verifies the login. It then adds a
' success or failure line, followed by each line of the component's log with an icon chosen by
' keywords. Closing only hides the form, so the same instance can run later tests.
Imports System.Web.Mail
Imports Chilkat

Namespace EMP
Public Class frmTest

    ''' <summary>
    ''' These are set by the caller before a test. The timeout and port are held as text and
    ''' converted when assigned, so non-numeric text throws inside the Try and is reported as a
    ''' connection error.
    ''' </summary>
    Public sServer As String
    Public sServerTimeout As String
    ''' <summary>
    ''' Only the SMTP test reads this flag; the POP test always sends the username and password.
    ''' </summary>
    Public sAuthReq As Boolean
    Public sUsername As String
    Public sPwd As String
    Public sPort As String
    Public sSSL As Boolean
    Public sTLS As Boolean
    ''' <summary>
    ''' Both tests share this object, so a property set by one, such as StartTLS, stays set for the
    ''' next.
    ''' </summary>
    Private mailman As New Chilkat.MailMan
    Private response As String

    Sub doPOPtest()
        Me.Cursor = Cursors.WaitCursor

        Dim lviLog As New ListViewItem

        mailman.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")


        Try


            mailman.MailHost = sServer
            mailman.ConnectTimeout = sServerTimeout

            mailman.MailPort = sPort
            mailman.PopUsername = sUsername
            mailman.PopPassword = sPwd

            mailman.PopSsl = sSSL
            mailman.StartTLS = sTLS

            lstResults.Items.Clear()

            Dim blnResult As Boolean

            blnResult = mailman.VerifyPopLogin()

            lviLog = New ListViewItem

            If blnResult = True Then
                lviLog.Text = "Connection successful!"
                lviLog.ImageIndex = 2
                lstResults.Items.Add(lviLog)
            Else
                lviLog.Text = "Connection failed!"
                lviLog.ImageIndex = 3
                lstResults.Items.Add(lviLog)
            End If


            ' Stripping CR and LF from each piece after the split leaves each log line free of
            ' stray line-break characters, whatever the split consumed.
            Dim strMsg() As String = mailman.LastErrorText.Split(vbCrLf)

            Dim s As String
            For Each s In strMsg

                s = s.Replace("ChilkatLog:", "EMP Log:").Replace("smtp.sendgrid.net", "smtp.relayhost.example")
                s = s.Replace(vbLf, "")
                s = s.Replace(vbCr, "")

                lviLog = New ListViewItem

                ' The matches are case-sensitive. A line that contains neither word keeps the
                ' default index and shows no image.
                If s.IndexOf("success") >= 0 Then
                    lviLog.ImageIndex = 2
                ElseIf s.IndexOf("Failed") >= 0 Then
                    lviLog.ImageIndex = 3
                End If

                lviLog.Text = s

                lstResults.Items.Add(lviLog)


            Next

        Catch ex As Exception
            ' The exception is swallowed here, so execution still reaches Pop3EndSession and the
            ' cursor reset below.
            lstResults.Items.Add("CANNOT CONNECT TO POP SERVER - " & ex.Message.ToString, 3)

        End Try

        ' This runs after a successful verify and after a caught exception alike.
        mailman.Pop3EndSession()

        Me.Cursor = Cursors.Default
    End Sub

    Function doSMTPtest() As Boolean
        Me.Cursor = Cursors.WaitCursor

        Dim lviLog As New ListViewItem
        ' It stays False if an exception is thrown before VerifySmtpLogin returns, so the caller
        ' sees a failure.
        Dim blnResult As Boolean = False

        mailman.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")

        Try


            mailman.SmtpHost = sServer
            mailman.ConnectTimeout = sServerTimeout

            mailman.SmtpPort = sPort
            mailman.SmtpSsl = sSSL
            mailman.StartTLS = sTLS

            lstResults.Items.Clear()

            ' Credentials are set only when auth is required. Otherwise any left by an earlier
            ' test on this mailman are cleared.
            If sAuthReq = True Then
                mailman.SmtpUsername = sUsername
                mailman.SmtpPassword = sPwd
            Else
                mailman.SmtpUsername = ""
                mailman.SmtpPassword = ""
            End If

            blnResult = mailman.VerifySmtpLogin()

            lviLog = New ListViewItem

            If blnResult = True Then
                lviLog.Text = "Connection successful!"
                lviLog.ImageIndex = 2
                lstResults.Items.Add(lviLog)
            Else
                lviLog.Text = "Connection failed!"
                lviLog.ImageIndex = 3
                lstResults.Items.Add(lviLog)
            End If


            Dim strMsg() As String = mailman.LastErrorText.Split(vbCrLf)

            Dim s As String
            For Each s In strMsg

                s = s.Replace("ChilkatLog:", "EMP Log:").Replace("smtp.sendgrid.net", "smtp.relayhost.example")
                s = s.Replace(vbLf, "")
                s = s.Replace(vbCr, "")

                lviLog = New ListViewItem

                ' The tests run in order, so a line containing both "CONNECTED" and "Failed" gets
                ' icon 2, not 3.
                If s.IndexOf("CONNECTED") >= 0 Then
                    lviLog.ImageIndex = 2
                ElseIf s.IndexOf("Response") >= 0 Then
                    lviLog.ImageIndex = 0
                ElseIf s.IndexOf("sending") >= 0 Then
                    lviLog.ImageIndex = 1
                ElseIf s.IndexOf("Failed") >= 0 Then
                    lviLog.ImageIndex = 3
                End If


                lviLog.Text = s

                lstResults.Items.Add(lviLog)


            Next

        Catch ex As Exception
            lstResults.Items.Add("CANNOT CONNECT TO SMTP SERVER - " & ex.Message.ToString, 3)


        End Try

        mailman.CloseSmtpConnection()

        Me.Cursor = Cursors.Default

        Return blnResult

    End Function

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmTest_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This centres the form in the primary working area. For example, with a working height of
        ' 1040 and a form 400 high, Top is 520 - 200 = 320.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)
    End Sub


    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Hiding rather than closing keeps this instance and its mailman for later tests.
        Me.Hide()

    End Sub

    Private Sub lstResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstResults.DoubleClick
        If lstResults.SelectedItems.Count > 0 Then
            MsgBox(lstResults.SelectedItems(0).Text)
        End If
    End Sub
End Class
End Namespace
