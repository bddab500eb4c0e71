' A settings form for outgoing mail that lets the user pick a mail service, fills the SMTP fields
' from saved settings or from the service's defaults, and writes both the SMTP settings and the
' send quota when saved. Choosing a radio button calls LoadEmailService, which builds the service
' defaults in clsD, toggles the labels and links, loads or replaces clsS, and copies clsS into the
' controls through SetGUI. Saving reads the controls back into clsS, writes it through clsDB, then
' derives the quota from clsD in SaveQuota. Both Save and Cancel hide the form rather than close
' it and raise done so the owner can react.
Namespace MIVOTO
Public Class frmSMTPSettings
    ''' <summary>
    ''' Starts at 1 and is replaced by the stored row's ID once GetSettings finds saved settings, so
    ''' UpdateSettings writes back to that same row.
    ''' </summary>
    Private intSettingsID As Integer = 1
    Private clsDB As New Database
    Private clsS As New Settings
    ''' <summary>
    ''' Stays Nothing until LoadEmailService runs; the Load handler always calls it first, so
    ''' SaveQuota can read clsD afterward.
    ''' </summary>
    Private clsD As DefaultEmail
    Private clsQuota As New Quota

    Public Delegate Sub finished()
    ''' <summary>
    ''' Raised after both Save and Cancel, once the form is hidden.
    ''' </summary>
    Public Event done As finished

    Private Sub frmSMTPSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The divisions give Doubles that are converted to Integer; for example, a 1040-pixel-high
        ' working area and a 400-pixel form give 520 - 200 = 320.
        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - (Me.Height / 2)
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - (Me.Width / 2)

        ' Runs once for the stored service before any radio button is set, so the controls are
        ' filled even when the stored value matches none of the four buttons.
        LoadEmailService(clsQuota.EmailService)

        ' Checking a button that wasn't already checked raises its CheckedChanged, which calls
        ' LoadEmailService again for the same service.
        If clsQuota.EmailService = "Gmail" Then
            rbGmail.Checked = True
        ElseIf clsQuota.EmailService = "Yahoo" Then
            rbYahoo.Checked = True
        ElseIf clsQuota.EmailService = "Windows Live" Then
            rbLive.Checked = True
        ElseIf clsQuota.EmailService = "Other" Then
            rbOther.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Reads every control back into clsS, writes it, updates the quota, then hides the form; the
    ''' order means listeners of done see the saved state.
    ''' </summary>
    Private Sub UpdateSettings()
        If clsS Is Nothing Then clsS = New Settings

        clsS.SettingsID = intSettingsID
        clsS.ReturnPath = txtReplyAddr.Text
        clsS.SenderEmail = txtSenderEmail.Text
        clsS.SenderName = txtSender.Text
        clsS.SMTPAuthRequired = CheckBox1.Checked
        clsS.SMTPPassword = txtPwd.Text
        ' Plain mode is the inverse of the auth checkbox: auth on gives SMTPPlain False, and auth
        ' off gives True.
        clsS.SMTPPlain = (Not CheckBox1.Checked)
        clsS.SMTPServer = txtSMTPServer.Text
        ' CInt throws on non-numeric text such as an empty box; this happens before the database
        ' write, so nothing is saved in that case.
        clsS.SMTPPort = CInt(txtPort.Text)
        clsS.SMTPUserName = txtUser.Text
        clsS.SMTPTimeout = CInt(txtTimeout.Text)
        clsS.SMTPSSL = chkSSL.Checked
        clsS.SMTPTLS = chkTLS.Checked

        clsDB.UpdateSMTPSettings(clsS)

        SaveQuota()

        Me.Hide()
        RaiseEvent done()
    End Sub
    ''' <summary>
    ''' Copies the chosen service's quota into clsQuota and resets the sent count either when the
    ''' service changed or when the reset period has passed.
    ''' </summary>
    Private Sub SaveQuota()
        Dim b As Boolean = False

        ' The comparison must happen before the next line overwrites EmailService, since afterward
        ' the two values would always match.
        If clsQuota.EmailService <> clsD.Service Then b = True
        clsQuota.EmailService = clsD.Service
        clsQuota.QuotaType = clsD.QuotaType

        If clsD.Service = "ProMail" Then
            ' Only this service takes its limit from the combo box; for example, "10000" becomes
            ' 10000. The other services use the fixed quota from DefaultEmail.
            clsQuota.TotalEmails = CInt(cboSendLimit.Text)
        Else
            clsQuota.TotalEmails = clsD.Quota
        End If
        If clsD.Service = "Other" Then
            clsQuota.IsQuota = False
        Else
            clsQuota.IsQuota = True
        End If
        ' For the "Other" service IsQuota is False, so no reset happens and the main form's quota
        ' display is left untouched.
        If clsQuota.IsQuota Then
            If b Then
                clsQuota.DoReset()
            Else
                If clsQuota.blnTimeToReset() Then clsQuota.DoReset()
            End If
            frmMain.DisplayQuota()
        End If
    End Sub
    ''' <summary>
    ''' Leaves clsS as Nothing when no settings are stored; SetGUI then leaves the controls
    ''' unchanged, and UpdateSettings creates a new Settings object.
    ''' </summary>
    Private Sub GetSettings()
        clsS = clsDB.GetSettings

        If clsS Is Nothing Then
            Exit Sub
        End If
        intSettingsID = clsS.SettingsID
    End Sub
    ''' <summary>
    ''' Copies clsS into the controls; this is the only place the text boxes are filled from stored
    ''' or default values.
    ''' </summary>
    Private Sub SetGUI()

        If clsS Is Nothing Then
            Exit Sub
        End If
        txtReplyAddr.Text = clsS.ReturnPath
        txtSenderEmail.Text = clsS.SenderEmail
        txtSender.Text = clsS.SenderName
        txtPort.Text = clsS.SMTPPort
        CheckBox1.Checked = clsS.SMTPAuthRequired

        ' With auth off, the user name and password boxes are cleared, so a later save stores them
        ' empty.
        If CheckBox1.Checked Then
            txtUser.Text = clsS.SMTPUserName
            txtPwd.Text = clsS.SMTPPassword
        Else
            txtUser.Text = ""
            txtPwd.Text = ""
        End If

        chkSSL.Checked = clsS.SMTPSSL
        txtSMTPServer.Text = clsS.SMTPServer
        txtTimeout.Text = clsS.SMTPTimeout
        chkTLS.Checked = clsS.SMTPTLS
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        UpdateSettings()
    End Sub

    Private Sub btnCancel_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
        RaiseEvent done()
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Dim frm As New frmTest
        ' One specific host name is swapped for a different relay host before the test; any other
        ' host is passed through unchanged.
        If txtSMTPServer.Text.ToLower = "smtp.vendor.example" Then
            frm.sServer = "smtp.sendgrid.net"
        Else
            frm.sServer = txtSMTPServer.Text
        End If

        frm.sServerTimeout = txtTimeout.Text
        frm.sAuthReq = CheckBox1.Checked
        frm.sUsername = txtUser.Text
        frm.sPwd = txtPwd.Text
        frm.sPort = txtPort.Text
        frm.sSSL = chkSSL.Checked
        frm.sTLS = chkTLS.Checked
        frm.Show()
        ' Lets the new window paint before doSMTPtest runs on the UI thread.
        Application.DoEvents()
        frm.doSMTPtest()
    End Sub

    Private Sub rbGmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGmail.CheckedChanged
        LoadEmailService("Gmail")
    End Sub

    Private Sub rbYahoo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbYahoo.CheckedChanged
        LoadEmailService("Yahoo")
    End Sub

    Private Sub rbLive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbLive.CheckedChanged
        LoadEmailService("Windows Live")
    End Sub

    Private Sub rbOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOther.CheckedChanged
        LoadEmailService("Other")
    End Sub
    ''' <summary>
    ''' Called both on load and whenever a service radio button changes; it rebuilds clsD for that
    ''' service and decides whether the fields show saved settings or the service defaults.
    ''' </summary>
    Private Sub LoadEmailService(ByVal strMailService As String)
        clsD = New DefaultEmail(strMailService)

        Select Case strMailService
            Case "Other"
                cboSendLimit.Visible = False
                lblSendLimitLabel.Visible = False
                lblSetByLabel.Visible = False
                lblSetBy.Visible = False
                lblInstructions.Visible = True
                lblSendLimit.Visible = False
                lblTerms.Visible = False
                lnkTerms.Visible = False
                lblHelp.Visible = False
                lnkConfig.Visible = False

                txtSMTPServer.Focus()
            Case "Gmail", "Yahoo", "Windows Live"
                cboSendLimit.Visible = False
                lblSendLimitLabel.Visible = True
                lblInstructions.Visible = False
                lblSendLimit.Visible = True
                lblTerms.Visible = True
                lnkTerms.Visible = True
                lblHelp.Visible = True
                lnkConfig.Visible = True

                lblSendLimit.Text = clsD.Quota & " emails per " & clsD.QuotaTypeString
                lblSetByLabel.Visible = True
                lblSetBy.Visible = True
                lblSetBy.Text = strMailService & " Policy"
                lnkTerms.Tag = clsD.PolicyPage
                lnkConfig.Tag = clsD.SettingsPage
                txtUser.Focus()
            ' The empty string reaches this branch when no service has been stored yet, so a first
            ' run shows the combo box with a default of 10000.
            Case "ProMail", ""
                cboSendLimit.Visible = True
                lblSendLimitLabel.Visible = True
                lblInstructions.Visible = False
                lblSendLimit.Visible = False
                lblTerms.Visible = True
                lnkTerms.Visible = True
                lblHelp.Visible = True
                lnkConfig.Visible = True

                If clsQuota.TotalEmails > 0 Then
                    cboSendLimit.Text = clsQuota.TotalEmails
                Else
                    cboSendLimit.Text = "10000"
                End If

                lnkTerms.Tag = clsD.PolicyPage
                lnkConfig.Tag = clsD.SettingsPage
                lblSetByLabel.Visible = True
                lblSetBy.Visible = True
                lblSetBy.Text = "ProMail Agreement"

                txtUser.Focus()
            Case Else
                'Other set up to handle default SMTP mail server for system admin
                clsQuota.EmailService = "ProMail"
                cboSendLimit.Visible = True
                lblSendLimitLabel.Visible = True
                lblInstructions.Visible = False
                lblSendLimit.Visible = False
                lblTerms.Visible = True
                lnkTerms.Visible = True
                lblHelp.Visible = True
                lnkConfig.Visible = True

                If clsQuota.TotalEmails > 0 Then
                    cboSendLimit.Text = clsQuota.TotalEmails
                Else
                    cboSendLimit.Text = "10000"
                End If

                lnkTerms.Tag = clsD.PolicyPage
                lnkConfig.Tag = clsD.SettingsPage
                lblSetByLabel.Visible = True
                lblSetBy.Visible = True
                lblSetBy.Text = "ProMail Agreement"

                txtUser.Focus()
        End Select

        ' Saved settings are reloaded only when the selected service is the one already stored;
        ' switching to another service overwrites clsS with that service's defaults instead.
        If clsQuota.EmailService = strMailService Then
            GetSettings()
        Else
            clsD.SetDefaultSMTP(clsS)
        End If

        SetGUI()
    End Sub
    Private Sub lnkTerms_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTerms.LinkClicked
        Dim ps As New ProcessStartInfo
        ' The Tag holds the service's policy page set by LoadEmailService; for the "Other" service
        ' the link is hidden.
        Dim sTarget As String = lnkTerms.Tag
        Try
            ps.UseShellExecute = True
            ps.FileName = sTarget
            Process.Start(ps)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lnkConfig_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkConfig.LinkClicked
        Dim ps As New ProcessStartInfo
        ' Uses the settings page stored in the Tag by LoadEmailService.
        Dim sTarget As String = lnkConfig.Tag
        Try
            ps.UseShellExecute = True
            ps.FileName = sTarget
            Process.Start(ps)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtReplyAddr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReplyAddr.GotFocus
        ' Pre-fills the reply address with the sender address the first time the box gets focus
        ' while empty.
        If txtReplyAddr.Text = "" And txtSenderEmail.Text <> "" Then
            txtReplyAddr.Text = txtSenderEmail.Text
        End If
    End Sub

    Private Sub lblUpgrade_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblUpgrade.LinkClicked
        Dim ps As New ProcessStartInfo
        Dim sTarget As String = "http://www.vendor.example/blog/2012/04/10/outgoing-mail-settings/"
        Try
            ps.UseShellExecute = True
            ps.FileName = sTarget
            Process.Start(ps)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub rbProMail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbProMail.CheckedChanged
        Dim ps As New ProcessStartInfo
        Dim sTarget As String = "http://www.vendor.example/pricing/#monthly"
        Try
            ps.UseShellExecute = True
            ps.FileName = sTarget
            Process.Start(ps)
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
