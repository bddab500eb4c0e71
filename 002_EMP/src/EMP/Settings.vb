' Holds one settings record in memory: sender identity, SMTP and POP3 connection values, subscribe
' and unsubscribe options, and license values. The class only stores values; it does no
' persistence and no validation. Each field starts as an empty string, 0 or False until a caller
' assigns it. SettingsID identifies the record, and Signature carries an integer of the same name.
Namespace EMP
Public Class Settings

#Region "Declarations"
    ''' <summary>
    ''' 0 until a caller assigns an ID. The class never generates one.
    ''' </summary>
    Private intSettingsID As Integer = 0
    Private strReturnPath As String = ""
    Private strSenderEmail As String = ""
    Private strSenderName As String = ""
    Private blnSMTPAuthRequired As Boolean = False
    ''' <summary>
    ''' Credentials are kept as plain strings exactly as assigned.
    ''' </summary>
    Private strSMTPPassword As String = ""
    Private blnSMTPPlain As Boolean = False
    Private strSMTPServer As String = ""
    ''' <summary>
    ''' No range check, so 0, a negative number or anything above 65535 is kept as given.
    ''' </summary>
    Private intSMTPPort As Integer = 0
    Private strSMTPUserName As String = ""
    ''' <summary>
    ''' Defaults to 0. The class assigns no unit or meaning to this value.
    ''' </summary>
    Private intSMTPTimeout As Integer = 0
    Private blnSMTPSSL As Boolean = False
    ''' <summary>
    ''' SMTPSSL and SMTPTLS are separate flags, and nothing stops both from being True at once.
    ''' </summary>
    Private blnSMTPTLS As Boolean = False

    ''' <summary>
    ''' The POP3 values are separate from the SMTP credentials; nothing here copies one set to the
    ''' other.
    ''' </summary>
    Private blnPOPBeforeSMTP As Boolean = False
    Private strPOP3Server As String = ""
    Private intPopPort As Integer = 0
    Private strPopUserName As String = ""
    Private strPopPassword As String = ""
    Private blnPOPSSL As Boolean = False

    ''' <summary>
    ''' Each word list is held as a single string. This class does no splitting, trimming or case
    ''' folding.
    ''' </summary>
    Private strUnsubscribeWords As String = ""
    Private strBouceBackWords As String = ""
    Private blnUnsubscribeWeb As Boolean = False
    Private blnUnsubscribeMail As Boolean = False
    Private blnSubscribeMail As Boolean = False
    Private strSubscribeWords As String = ""


    ''' <summary>
    ''' Stored exactly as given, with no format check.
    ''' </summary>
    Private strProgramGUID As String = ""
    Private strLicenseKey As String = ""

#End Region

    Public Property SettingsID() As Integer
        Get
            Return intSettingsID
        End Get
        Set(ByVal Value As Integer)
            intSettingsID = Value
        End Set
    End Property

    Public Property POP3Server() As String
        Get
            Return strPOP3Server
        End Get
        Set(ByVal Value As String)
            ' Setters assign directly without a null check, so assigning Nothing makes the getter
            ' return Nothing instead of the "" default.
            strPOP3Server = Value
        End Set
    End Property

    Public Property PopPort() As Integer
        Get
            Return intPopPort
        End Get
        Set(ByVal Value As Integer)
            intPopPort = Value
        End Set
    End Property

    Public Property POPBeforeSMTP() As Boolean
        Get
            Return blnPOPBeforeSMTP
        End Get
        Set(ByVal Value As Boolean)
            ' Kept separately from POP3Server; setting this True does not require a server name.
            blnPOPBeforeSMTP = Value
        End Set
    End Property

    Public Property PopPassword() As String
        Get
            Return strPopPassword
        End Get
        Set(ByVal Value As String)
            strPopPassword = Value
        End Set
    End Property

    Public Property PopUserName() As String
        Get
            Return strPopUserName
        End Get
        Set(ByVal Value As String)
            strPopUserName = Value
        End Set
    End Property

    Public Property ReturnPath() As String
        Get
            Return strReturnPath
        End Get
        Set(ByVal Value As String)
            strReturnPath = Value
        End Set
    End Property

    Public Property SenderEmail() As String
        Get
            Return strSenderEmail
        End Get
        Set(ByVal Value As String)
            strSenderEmail = Value
        End Set
    End Property

    Public Property SenderName() As String
        Get
            Return strSenderName
        End Get
        Set(ByVal Value As String)
            strSenderName = Value
        End Set
    End Property

    Public Property SMTPAuthRequired() As Boolean
        Get
            Return blnSMTPAuthRequired
        End Get
        Set(ByVal Value As Boolean)
            ' Nothing requires SMTPUserName or SMTPPassword to be non-empty when this is True.
            blnSMTPAuthRequired = Value
        End Set
    End Property

    Public Property SMTPPassword() As String
        Get
            Return strSMTPPassword
        End Get
        Set(ByVal Value As String)
            strSMTPPassword = Value
        End Set
    End Property

    Public Property SMTPPlain() As Boolean
        Get
            Return blnSMTPPlain
        End Get
        Set(ByVal Value As Boolean)
            ' Independent of SMTPAuthRequired and of the SSL and TLS flags; the class links none
            ' of these together.
            blnSMTPPlain = Value
        End Set
    End Property

    Public Property SMTPServer() As String
        Get
            Return strSMTPServer
        End Get
        Set(ByVal Value As String)
            strSMTPServer = Value
        End Set
    End Property

    Public Property SMTPPort() As Integer
        Get
            Return intSMTPPort
        End Get
        Set(ByVal Value As Integer)
            intSMTPPort = Value
        End Set
    End Property

    Public Property SMTPUserName() As String
        Get
            Return strSMTPUserName
        End Get
        Set(ByVal Value As String)
            strSMTPUserName = Value
        End Set
    End Property

    Public Property SMTPTimeout() As Integer
        Get
            Return intSMTPTimeout
        End Get
        Set(ByVal Value As Integer)
            intSMTPTimeout = Value
        End Set
    End Property

    Public Property UnsubscribeWords() As String
        Get
            Return strUnsubscribeWords
        End Get
        Set(ByVal Value As String)
            strUnsubscribeWords = Value
        End Set
    End Property

    Public Property BouceBackWords() As String
        Get
            Return strBouceBackWords
        End Get
        Set(ByVal Value As String)
            ' Odd spelling kept as it stands; renaming the property changes the public member that
            ' callers bind to.
            strBouceBackWords = Value
        End Set
    End Property

    Public Property UnsubscribeWeb() As Boolean
        Get
            Return blnUnsubscribeWeb
        End Get
        Set(ByVal Value As Boolean)
            ' The three subscribe and unsubscribe flags are independent of each other and of the
            ' word strings.
            blnUnsubscribeWeb = Value
        End Set
    End Property

    Public Property UnsubscribeMail() As Boolean
        Get
            Return blnUnsubscribeMail
        End Get
        Set(ByVal Value As Boolean)
            blnUnsubscribeMail = Value
        End Set
    End Property

    Public Property SubscribeMail() As Boolean
        Get
            Return blnSubscribeMail
        End Get
        Set(ByVal Value As Boolean)
            blnSubscribeMail = Value
        End Set
    End Property

    Public Property SubscribeWords() As String
        Get
            Return strSubscribeWords
        End Get
        Set(ByVal Value As String)
            strSubscribeWords = Value
        End Set
    End Property

    Public Property ProgramGUID() As String
        Get
            Return strProgramGUID
        End Get
        Set(ByVal Value As String)
            strProgramGUID = Value
        End Set
    End Property

    Public Property LicenseKey() As String
        Get
            Return strLicenseKey
        End Get
        Set(ByVal Value As String)
            strLicenseKey = Value
        End Set
    End Property

    Public Property SMTPSSL() As Boolean
        Get
            Return blnSMTPSSL
        End Get
        Set(ByVal Value As Boolean)
            blnSMTPSSL = Value
        End Set
    End Property

    Public Property SMTPTLS() As Boolean
        Get
            Return blnSMTPTLS
        End Get
        Set(ByVal Value As Boolean)
            blnSMTPTLS = Value
        End Set
    End Property

    Public Property POPSSL() As Boolean
        Get
            Return blnPOPSSL
        End Get
        Set(ByVal Value As Boolean)
            ' Separate from SMTPSSL, so each protocol's encryption is set on its own.
            blnPOPSSL = Value
        End Set
    End Property


End Class
End Namespace
