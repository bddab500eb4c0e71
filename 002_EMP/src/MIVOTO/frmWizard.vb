' Runs a setup wizard that collects outgoing SMTP settings and a monthly email allowance. On load
' it fills the fields from the settings stored in the database, or from fixed defaults. Leaving
' the credentials page with Next checks the login through a test form. On success it records
' validity, quota and reset values with SaveSetting. On failure it keeps the user on that page.
' Finish writes the SMTP fields back through Database and refreshes frmMain. The fields
' blnValidConnection, intAttempts and frmShownTest carry test results between these handlers.
Namespace MIVOTO
Public Class frmWizard
    Private clsDB As New Database
    Private clsSettings As New Settings
    Private clsVersion As New VersionInfo
    ''' <summary>
    ''' Set only by RunTest. The Test button and the page-change check both read it, so a success
    ''' from either one skips the test on Next.
    ''' </summary>
    Private blnValidConnection As Boolean
    ''' <summary>
    ''' Counts failed tests on the credentials page during this session. It is never reset.
    ''' </summary>
    Private intAttempts As Integer
    ''' <summary>
    ''' Holds the last test form shown on screen so later handlers can hide it.
    ''' </summary>
    Private frmShownTest As frmTest

    Private Sub Wizard1_CancelButtonClick(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Wizard1.CancelButtonClick
        Me.Close()
    End Sub

    Private Sub Wizard1_FinishButtonClick(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Wizard1.FinishButtonClick
        Call SaveSettings()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Locks the server box to the fixed host, so the user can edit only the port, the flags and
    ''' the credentials.
    ''' </summary>
    Private Sub SetDefaultsForMIVOTOServer()
        txtSMTPServer.Text = "smtp.outbound-relay.example"
        txtSMTPServer.Enabled = False
        txtSMTPPort.Text = "587"
        chkSMTPAuth.Checked = True
        chkSMTPSSL.Checked = False
        chkSMTPTLS.Checked = True
        txtSMTPUser.Text = ""
        txtSMTPPwd.Text = ""
        txtTimeout.Text = "30"
    End Sub

    Private Sub frmWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        clsSettings = clsDB.GetSettings
        ' The monthly allowance comes from the registry, not from the database, and falls back to
        ' "100".
        ComboBox1.Text = GetSetting("MIVOTO", "Settings", "EmailsPerMonth", "100")
        If clsSettings Is Nothing Then
            Call SetDefaultsForMIVOTOServer()
            Exit Sub
        End If
        ' Stored values are reused only for the fixed host. Any other stored server is replaced by
        ' the defaults.
        If clsSettings.SMTPServer = "smtp.outbound-relay.example" Then
            txtSMTPServer.Text = "smtp.outbound-relay.example"
            txtSMTPServer.Enabled = False
            txtSMTPPort.Text = clsSettings.SMTPPort
            chkSMTPAuth.Checked = clsSettings.SMTPAuthRequired
            chkSMTPSSL.Checked = clsSettings.SMTPSSL
            chkSMTPTLS.Checked = clsSettings.SMTPTLS
            txtSMTPUser.Text = clsSettings.SMTPUserName
            txtSMTPPwd.Text = clsSettings.SMTPPassword
            txtTimeout.Text = clsSettings.SMTPTimeout
        Else
            Call SetDefaultsForMIVOTOServer()
        End If
    End Sub

    Private Sub SaveSettings()
        ' Starts from the stored record, or a new one when none exists, and overwrites only the
        ' SMTP fields before saving.
        clsSettings = clsDB.GetSettings
        If clsSettings Is Nothing Then clsSettings = New Settings
        clsSettings.SMTPServer = txtSMTPServer.Text
        clsSettings.SMTPPort = txtSMTPPort.Text
        clsSettings.SMTPAuthRequired = chkSMTPAuth.Checked
        clsSettings.SMTPSSL = chkSMTPSSL.Checked
        clsSettings.SMTPTLS = chkSMTPTLS.Checked
        clsSettings.SMTPUserName = txtSMTPUser.Text
        clsSettings.SMTPPassword = txtSMTPPwd.Text
        clsSettings.SMTPTimeout = txtTimeout.Text

        clsDB.UpdateSMTPSettings(clsSettings)
        frmMain.LoadMe()
    End Sub

    ''' <summary>
    ''' Runs a visible test. Validity is recorded only on success; a failure leaves the registry
    ''' value unchanged.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        RunTest(True)
        If blnValidConnection Then
            SaveSetting("MIVOTO", "Settings", "Valid", "1")
        End If
    End Sub

    Private Sub RunTest(ByVal blnVisible As Boolean)
        Dim frm As New frmTest
        ' The comparison ignores case. Any other server clears the flag before the test runs.
        If txtSMTPServer.Text.ToLower = "smtp.outbound-relay.example" Then
            frm.sServer = "smtp.sendgrid.net"
        Else
            blnValidConnection = False
        End If
        frm.sServerTimeout = txtTimeout.Text
        frm.sAuthReq = chkSMTPAuth.Checked
        frm.sUsername = txtSMTPUser.Text
        frm.sPwd = txtSMTPPwd.Text
        frm.sPort = txtSMTPPort.Text
        frm.sSSL = chkSMTPSSL.Checked
        frm.sTLS = chkSMTPTLS.Checked
        frm.Visible = blnVisible
        If blnVisible Then frmShownTest = frm
        ' Lets the test form paint before doSMTPtest runs, which blocks until it returns its
        ' result.
        Application.DoEvents()

        blnValidConnection = frm.doSMTPtest
    End Sub

    Private Sub GoToURL()
        Dim frm As New frmWeb
        frm.URL = "http://www.outbound-relay.example/monthly.htm"
        frm.Show()
        Application.DoEvents()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Call GoToURL()
    End Sub

    Private Sub Wizard1_WizardPageChanging(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.WizardCancelPageChangeEventArgs) Handles Wizard1.WizardPageChanging
        ' Only Next from WizardPage3 is checked. Back and the other pages change freely.
        If e.OldPage Is WizardPage3 AndAlso e.PageChangeSource = DevComponents.DotNetBar.eWizardPageChangeSource.NextButton Then
            ' Setting e.Cancel keeps the wizard on the credentials page. The user name is checked
            ' before the password.
            If txtSMTPUser.Text = "" Then
                MsgBox("You must enter a user name.")
                e.Cancel = True
                Exit Sub
            ElseIf txtSMTPPwd.Text = "" Then
                MsgBox("You must enter a password.")
                e.Cancel = True
                Exit Sub
            End If

            ' No test runs here once a connection has succeeded.
            If blnValidConnection = False Then
                Call RunTest(False)
                Application.DoEvents()
                If blnValidConnection Then
                    Dim clsQuota As New Quota
                    clsQuota.QuotaType = Quota.EnumQuotaType.Monthly
                    clsQuota.TotalEmails = CInt((ComboBox1.Text))
                    ' Uses the entered allowance to reset the quota when it is due.
                    If clsQuota.blnTimeToReset Then clsQuota.DoReset()

                    If frmShownTest IsNot Nothing Then frmShownTest.Hide()
                    SaveSetting("MIVOTO", "Settings", "Valid", "1")
                    SaveSetting("MIVOTO", "Settings", "EmailsPerMonth", ComboBox1.Text)
                    ' Stores the next month's number; for example, in month 3 it stores "4".
                    SaveSetting("MIVOTO", "Settings", "MonthlyReset", CStr(Date.Now.Month + 1))
                    Call frmMain.DisplayQuota()
                Else
                    ' Repeats the failed test visibly so the user sees the result.
                    Call RunTest(True)
                    intAttempts = intAttempts + 1
                    ' On the sixth failure, intAttempts becomes 6. The handler then hides both
                    ' forms, marks the login invalid and ends the application.
                    If intAttempts > 5 Then
                        If frmShownTest IsNot Nothing Then frmShownTest.Hide()
                        Me.Hide()
                        MsgBox("Too many invalid login attempts. Please contact support.")
                        SaveSetting("MIVOTO", "Settings", "Valid", "0")
                        End
                    End If
                    e.Cancel = True
                    SaveSetting("MIVOTO", "Settings", "Valid", "0")
                End If
            End If
        End If
    End Sub

    Private Sub txtReplyAddr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplyAddr.GotFocus
        ' On first focus, an empty reply address is copied from the sender address.
        If txtReplyAddr.Text = "" Then txtReplyAddr.Text = txtSenderEmail.Text
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Call GoToURL()

    End Sub
End Class
End Namespace
