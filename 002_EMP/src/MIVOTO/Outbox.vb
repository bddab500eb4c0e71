' Tests the stored SMTP settings by opening and closing a real connection, and passes saved or
' temporary messages to the outbox through Database.
Namespace MIVOTO
Public Class Outbox

    Private clsDB As New Database
    Private mailman As Chilkat.MailMan = New Chilkat.MailMan
    Private clsSettings As Settings = New Settings

    ''' <summary>
    ''' Returns an empty string when the connection opens; otherwise it returns the mail component's
    ''' error text or the exception message. The same host alias swap as in the sender is applied
    ''' before connecting.
    ''' </summary>
    Public Function CheckSMTP() As String
        Dim blnSuccess As Boolean = False
        Dim strReturn As String = ""
        clsSettings = clsDB.GetSettings
        mailman.UnlockComponent("YOUR_CHILKAT_UNLOCK_CODE")

        ' An empty server name returns a prompt before any connection is tried.
        If clsSettings.SMTPServer = "" Then
            strReturn = "You have not specified an smtp server. Open SMTP Settings and enter a mail server."
            Return strReturn
        End If
        If clsSettings.SMTPServer = "smtp.sendhost.example" Then clsSettings.SMTPServer = "smtp.sendgrid.net"

        Try
            mailman.SmtpHost = clsSettings.SMTPServer
            mailman.ConnectTimeout = clsSettings.SMTPTimeout
            mailman.SmtpPort = clsSettings.SMTPPort
            mailman.SmtpSsl = clsSettings.SMTPSSL
            mailman.StartTLS = clsSettings.SMTPTLS

            If clsSettings.SMTPAuthRequired Then
                mailman.SmtpUsername = clsSettings.SMTPUserName
                mailman.SmtpPassword = clsSettings.SMTPPassword
            End If
            blnSuccess = mailman.OpenSmtpConnection()
            If blnSuccess Then
                mailman.CloseSmtpConnection()
            Else
                strReturn = mailman.LastErrorText
            End If
        Catch ex As Exception
            strReturn = ex.Message
        End Try
        Return strReturn

    End Function

    Public Sub InsertSavedToOutbox(ByVal intMessageID As Integer, ByVal intCampaignID As Integer)
        clsDB.InsertSavedToOutbox(intMessageID, intCampaignID)
    End Sub

    Public Sub InsertTempToOutbox(ByVal intMessageID As Integer)
        clsDB.InsertTempToOutbox(intMessageID)
    End Sub

End Class
End Namespace
