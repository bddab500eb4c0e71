Namespace EMP
''' <summary>
''' Incoming mail (POP3) settings and the words that mark bounce, unsubscribe and subscribe
''' messages, read from and saved to the settings row. Several words are separated by commas.
''' </summary>
Public Class frmPOPSettings
    Private clsDB As New Database
    ''' <summary>
    ''' clsSettings holds the settings row read on Load, and Save and Test both use it. It is
    ''' Nothing when the read failed, which is why Save gets disabled.
    ''' </summary>
    Private clsSettings As Settings

    Private Sub frmPOPSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is centred on the primary screen's working area. The Double result of "/" is
        ' rounded into Top and Left.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)

        clsSettings = clsDB.GetSettings
        If clsSettings Is Nothing Then
            lblErr.Text = "The settings could not be read from the database."
            btnSave.Enabled = False
            Exit Sub
        End If
        txtServer.Text = clsSettings.POP3Server
        txtPort.Text = clsSettings.PopPort
        txtUserName.Text = clsSettings.PopUserName
        txtPassword.Text = clsSettings.PopPassword
        chkSSL.Checked = clsSettings.POPSSL
        txtBounceWords.Text = clsSettings.BouceBackWords
        txtUnsubscribeWords.Text = clsSettings.UnsubscribeWords
        txtSubscribeWords.Text = clsSettings.SubscribeWords
        chkUnsubscribeMail.Checked = clsSettings.UnsubscribeMail
        chkUnsubscribeWeb.Checked = clsSettings.UnsubscribeWeb
        chkSubscribeMail.Checked = clsSettings.SubscribeMail
    End Sub

    Private Function blnPortIsValid() As Boolean
        ' Save and Test both call this first. It sets or clears lblErr, so an old message goes
        ' away once the port passes.
        If Not Validator.blnIsValidRange(txtPort.Text, 1, 65535) Then
            lblErr.Text = "Please enter a port number from 1 to 65535."
            Return False
        End If
        lblErr.Text = ""
        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not blnPortIsValid() Then Exit Sub
        ' Only the server name is trimmed. The user name and password are stored exactly as typed.
        clsSettings.POP3Server = txtServer.Text.Trim
        clsSettings.PopPort = txtPort.Text
        clsSettings.PopUserName = txtUserName.Text
        clsSettings.PopPassword = txtPassword.Text
        clsSettings.POPSSL = chkSSL.Checked
        clsSettings.BouceBackWords = txtBounceWords.Text
        clsSettings.UnsubscribeWords = txtUnsubscribeWords.Text
        clsSettings.SubscribeWords = txtSubscribeWords.Text
        clsSettings.UnsubscribeMail = chkUnsubscribeMail.Checked
        clsSettings.UnsubscribeWeb = chkUnsubscribeWeb.Checked
        clsSettings.SubscribeMail = chkSubscribeMail.Checked
        ' Nothing is written until the port check passes, and Cancel closes without writing.
        clsDB.UpdatePopSettings(clsSettings)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Logs in to the POP3 server with the values on the form, saved or not.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        ' The test takes the server, port, user name, password and SSL values from the boxes, so
        ' they can be tried before saving.
        If Not blnPortIsValid() Then Exit Sub
        Dim frmT As New frmTest
        frmT.Icon = Me.Icon
        frmT.Text = "    POP Test"
        frmT.sServer = txtServer.Text.Trim
        frmT.sPort = txtPort.Text
        ' The connect timeout comes from the saved SMTP timeout, just as frmUnsubscribe's
        ' CheckMail uses it for POP.
        frmT.sServerTimeout = clsSettings.SMTPTimeout
        frmT.sUsername = txtUserName.Text
        frmT.sPwd = txtPassword.Text
        frmT.sSSL = chkSSL.Checked
        ' As in CheckMail, POP uses only the SSL choice and TLS is always off.
        frmT.sTLS = False
        frmT.Show()
        ' DoEvents lets the test window paint before doPOPtest runs on this same thread.
        Application.DoEvents()
        frmT.doPOPtest()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
End Namespace
