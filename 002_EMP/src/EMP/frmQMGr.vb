' Lets the user view and change the mail queue service's directory, thread-count and save-sent
' settings kept under HKLM, and optionally remove that service. On each Shown event the registry
' values are read into the controls, creating missing keys on the way. Save writes the controls
' back to the same key and then, if the uninstall box is ticked, stops and deletes the service
' through the queue manager object, showing progress on the main form's status label.
Imports Microsoft.Win32
Imports SMTPQMGRLib

Namespace EMP
Public Class frmQMGr
    Inherits DevComponents.DotNetBar.Office2007Form

    Public Delegate Sub finished()
    Public Event done As finished
    Dim clsDB As New Database
    ''' <summary>
    ''' Queue manager object. UninstallService stops the service through it before deleting it.
    ''' </summary>
    Dim mgr As New SMTPQMGRLib.SmtpQMgr
    Private settingAttribute As System.Configuration.ApplicationScopedSettingAttribute

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Hiding keeps the instance, and Shown reloads the settings from the registry on the next
        ' display.
        Me.Hide()
    End Sub

    Private Sub UninstallService()
        frmMain.lblStatus.Text = "Stopping service."
        ' Refresh repaints the label now, because the blocking service calls below would otherwise
        ' hold the update until they return.
        frmMain.lblStatus.Refresh()
        mgr.StopSmtpQ()
        frmMain.lblStatus.Text = "Deleting service."
        frmMain.lblStatus.Refresh()
        mgr.DeleteSmtpQ()
        frmMain.lblStatus.Text = "Ready."
        frmMain.lblStatus.Refresh()
        MsgBox("Email Queue Service deleted successfully. Please reboot your computer.")

    End Sub

    Private Sub LoadSettings()
        Dim spath As String = ""
        Dim mykey As RegistryKey = Nothing
        Dim swkey As RegistryKey = Nothing
        Dim sfkey As RegistryKey = Nothing
        Dim smtpkey As RegistryKey = Nothing

        'Get application install directory
        'determine registry entry and open
        'registry key hklm\software
        mykey = Global.Microsoft.Win32.Registry.LocalMachine
        ' Opened writable so that the vendor and SMTPQ subkeys can be created under it when they
        ' are absent.
        swkey = mykey.OpenSubKey("SOFTWARE", True)
        'smtpQueueRegistryKey
        If swkey Is Nothing Then
            MsgBox("Error. Could not locate SMTP Queue settings - software key")
            Exit Sub
        Else
            Try
                ' A failed open is swallowed, and the Nothing check below then tries to create the
                ' key instead.
                sfkey = swkey.OpenSubKey("Chilkat Software, Inc.", True)
            Catch
            End Try
            If sfkey Is Nothing Then
                Try
                    sfkey = swkey.CreateSubKey("Chilkat Software, Inc.")
                Catch
                End Try

            End If
        End If
        If sfkey Is Nothing Then
            MsgBox("Error. Could not locate SMTP Queue settings - proprietary key")
            swkey.Close()
            Exit Sub
        Else
            Try
                smtpkey = sfkey.OpenSubKey("SMTPQ", True)
            Catch
            End Try

            If smtpkey Is Nothing Then
                Try
                    smtpkey = sfkey.CreateSubKey("SMTPQ")
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

        End If
        If smtpkey Is Nothing Then
            MsgBox("Error. Could not locate SMTP Queue settings - smtp key")
            sfkey.Close()
            swkey.Close()
            Exit Sub
        Else
            ' Fallback base for missing values. For example, an absent QueueDir shows as My
            ' Documents\EMP\queue.
            spath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\EMP\"
            txtQDir.Text = smtpkey.GetValue("QueueDir", spath + "queue")
            txtLogDir.Text = smtpkey.GetValue("LogDir", spath + "log")
            txtSentDir.Text = smtpkey.GetValue("SentDir", spath + "sent")
            txtUndDir.Text = smtpkey.GetValue("UndelivDir", spath + "undeliverable")
            txtMaxThreads.Text = smtpkey.GetValue("MaxThreads", "20")
            ' Only the exact string "yes" checks the box, and a missing value defaults to "yes".
            chkSave.Checked = IIf(smtpkey.GetValue("SaveSent", "yes") = "yes", True, False)
            smtpkey.Close()
            sfkey.Close()
            swkey.Close()
        End If

    End Sub
    Private Sub SaveSettings()
        Dim baseKey As RegistryKey
        Dim openKey As RegistryKey

        baseKey = Global.Microsoft.Win32.Registry.LocalMachine
        ' Registry key names are case-insensitive, so this reaches the SMTPQ key that LoadSettings
        ' opens or creates. Nothing is created here, so a missing key aborts the save.
        openKey = baseKey.OpenSubKey("SOFTWARE\Chilkat Software, Inc.\SmtpQ", True)
        If openKey Is Nothing Then
            MsgBox("Error. Could not locate SMTP Queue settings - smtp key")
            Exit Sub
        End If

        openKey.SetValue("QueueDir", txtQDir.Text)
        openKey.SetValue("LogDir", txtLogDir.Text)
        openKey.SetValue("SentDir", txtSentDir.Text)
        openKey.SetValue("UndelivDir", txtUndDir.Text)
        ' Stored as the raw text string, with no numeric check.
        openKey.SetValue("MaxThreads", txtMaxThreads.Text)
        openKey.SetValue("SaveSent", IIf(chkSave.Checked = True, "yes", "no"))
        openKey.Close()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveSettings()
        ' Settings are written before any uninstall, so they persist even when the service is
        ' removed.
        If chkUninstall.Checked = True Then
            UninstallService()
        End If
        Me.Hide()
    End Sub


    Private Sub frmQMGr_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Icon = frmMain.btnSMTPSettings.Icon
        LoadSettings()
    End Sub

End Class
End Namespace
