' Holds preset mail-service defaults, chosen by a service name. The constructor picks policy and
' settings page addresses, a sending quota and the quota's period. Read-only properties expose
' these values. SetDefaultSMTP copies the matching SMTP connection values into a Settings object.
' The constructor and SetDefaultSMTP both switch on the same stored name, so a new service has to
' be added to both Select blocks to be complete.
Namespace EMP

Public Class DefaultEmail
    ''' <summary>
    ''' These are set by the constructor, and again by SetDefaultSMTP, but only in its "Other"
    ''' branch.
    ''' </summary>
    Private strPolicyWebPage, strSettingsWebPage As String
    Private intQuota As Integer
    ''' <summary>
    ''' Holds the name passed to the constructor, which later also picks the branch taken in
    ''' SetDefaultSMTP.
    ''' </summary>
    Private strEmailService As String
    ''' <summary>
    ''' Gives the period that intQuota applies to, and is read back in words through
    ''' QuotaTypeString.
    ''' </summary>
    Private intQuotaType As EMP.Quota.EnumQuotaType

    Public Sub New(ByVal strMailService As String)
        strEmailService = strMailService

        ' A name that matches no case leaves both page strings as Nothing, Quota at 0 and
        ' QuotaType at the enum's zero value.
        Select Case strEmailService
            Case "Gmail"
                strPolicyWebPage = "https://mail.google.com/mail/help/terms.html"
                strSettingsWebPage = "http://support.google.com/mail/bin/answer.py?hl=en&answer=13287"
                ' Quota pairs with intQuotaType. Here that is 100 with Daily, so Quota returns 100
                ' and QuotaTypeString returns "day".
                intQuota = 100
                intQuotaType = EMP.Quota.EnumQuotaType.Daily
            Case "Windows Live"
                strPolicyWebPage = "http://www.windowslivehelp.com/tou.aspx"
                strSettingsWebPage = "http://www.windowslivehelp.com/solution.aspx?solutionid=a485233f-206d-491e-941b-118e45a7cf1b"
                intQuota = 150
                intQuotaType = EMP.Quota.EnumQuotaType.Daily
            Case "Yahoo"
                strPolicyWebPage = "http://info.yahoo.com/legal/us/yahoo/mail/atos.html"
                strSettingsWebPage = "http://help.yahoo.com/l/us/yahoo/mail/classic/mailplus/pop/pop-14.html"
                intQuota = 150
                intQuotaType = EMP.Quota.EnumQuotaType.Daily
            Case "ProMail"
                strPolicyWebPage = "http://app.sendsuite.example/policies/terms.htm"
                strSettingsWebPage = "http://www.sendsuite.example/upgrade.htm"
                intQuota = 500
                ' This is the only preset with a Monthly period and the largest quota, 500.
                intQuotaType = EMP.Quota.EnumQuotaType.Monthly
            Case "Other"
                ' "Other" carries no pages and a zero quota, so callers get empty strings rather
                ' than Nothing.
                strPolicyWebPage = ""
                strSettingsWebPage = ""
                intQuota = 0
                intQuotaType = EMP.Quota.EnumQuotaType.Monthly
        End Select
    End Sub

    Public ReadOnly Property PolicyPage() As String
        Get
            Return strPolicyWebPage
        End Get
    End Property

    Public ReadOnly Property SettingsPage() As String
        Get
            Return strSettingsWebPage
        End Get
    End Property

    Public ReadOnly Property Quota() As Integer
        Get
            Return intQuota
        End Get
    End Property

    Public ReadOnly Property QuotaType() As EMP.Quota.EnumQuotaType
        Get
            Return intQuotaType
        End Get
    End Property

    Public ReadOnly Property Service() As String
        Get
            Return strEmailService
        End Get
    End Property

    ''' <summary>
    ''' Turns the stored period into a unit word. For example, a Daily preset returns "day".
    ''' </summary>
    Public ReadOnly Property QuotaTypeString() As String
        Get
            Select Case intQuotaType
                Case EMP.Quota.EnumQuotaType.Daily
                    Return "day"
                Case EMP.Quota.EnumQuotaType.Monthly
                    Return "month"
                Case EMP.Quota.EnumQuotaType.Hourly
                    Return "hour"
                ' Hourly is handled here even though no preset uses it. Any value not listed gives
                ' an empty unit.
                Case Else
                    Return ""
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Overwrites the connection fields of the passed Settings for the stored service. Every listed
    ''' branch blanks the return path, sender identity and credentials, so values already entered
    ''' there are replaced. A name that matches no case writes nothing.
    ''' </summary>
    Public Sub SetDefaultSMTP(ByRef clsSettings As Settings)
        Select Case strEmailService
            Case "Gmail"
                clsSettings.ReturnPath = ""
                clsSettings.SenderEmail = ""
                clsSettings.SenderName = ""
                clsSettings.SMTPUserName = ""
                clsSettings.SMTPPassword = ""
                clsSettings.SMTPServer = "smtp.gmail.com"
                ' Three presets share port 587 with TLS on and SSL off. The "Yahoo" branch also
                ' uses 587, but turns both off.
                clsSettings.SMTPPort = 587
                clsSettings.SMTPAuthRequired = True
                clsSettings.SMTPPlain = False
                ' Every branch sets the same timeout of 30 and requires authentication without the
                ' plain option.
                clsSettings.SMTPTimeout = 30
                clsSettings.SMTPSSL = False
                clsSettings.SMTPTLS = True
            Case "Windows Live"
                clsSettings.ReturnPath = ""
                clsSettings.SenderEmail = ""
                clsSettings.SenderName = ""
                clsSettings.SMTPUserName = ""
                clsSettings.SMTPPassword = ""
                clsSettings.SMTPServer = "smtp.live.com"
                clsSettings.SMTPPort = 587
                clsSettings.SMTPAuthRequired = True
                clsSettings.SMTPPlain = False
                clsSettings.SMTPTimeout = 30
                clsSettings.SMTPSSL = False
                clsSettings.SMTPTLS = True
            Case "Yahoo"
                clsSettings.ReturnPath = ""
                clsSettings.SenderEmail = ""
                clsSettings.SenderName = ""
                clsSettings.SMTPUserName = ""
                clsSettings.SMTPPassword = ""
                clsSettings.SMTPServer = "smtp.mail.yahoo.com"
                clsSettings.SMTPPort = 587
                clsSettings.SMTPAuthRequired = True
                clsSettings.SMTPPlain = False
                clsSettings.SMTPTimeout = 30
                clsSettings.SMTPSSL = False
                clsSettings.SMTPTLS = False
            Case "ProMail"
                clsSettings.ReturnPath = ""
                clsSettings.SenderEmail = ""
                clsSettings.SenderName = ""
                clsSettings.SMTPUserName = ""
                clsSettings.SMTPPassword = ""
                clsSettings.SMTPServer = "smtp.sendsuite.example"
                clsSettings.SMTPPort = 587
                clsSettings.SMTPAuthRequired = True
                clsSettings.SMTPPlain = False
                clsSettings.SMTPTimeout = 30
                clsSettings.SMTPSSL = False
                clsSettings.SMTPTLS = True
            Case "Other"
                clsSettings.ReturnPath = ""
                clsSettings.SenderEmail = ""
                clsSettings.SenderName = ""
                clsSettings.SMTPUserName = ""
                clsSettings.SMTPPassword = ""
                clsSettings.SMTPServer = ""
                ' Port 25 with neither SSL nor TLS, and the server stays empty.
                clsSettings.SMTPPort = 25
                clsSettings.SMTPAuthRequired = True
                clsSettings.SMTPPlain = False
                clsSettings.SMTPTimeout = 30
                clsSettings.SMTPSSL = False
                clsSettings.SMTPTLS = False
                ' This branch also re-applies the constructor's "Other" page and quota values to
                ' this object's own fields.
                strPolicyWebPage = ""
                strSettingsWebPage = ""
                intQuota = 0
                intQuotaType = EMP.Quota.EnumQuotaType.Monthly
        End Select
    End Sub
End Class
End Namespace
