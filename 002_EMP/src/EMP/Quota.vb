' Tracks an email-sending quota kept in the Visual Basic per-user settings store, under
' application "EMP", section "Settings". It holds the number of emails sent, the allowed total,
' the quota period and the next reset time. The constructor sets a trial flag from
' VersionInfo.MaxEmails. In trial mode IsQuota, TotalEmails and QuotaType ignore the stored values
' and return fixed ones. Every property reads or writes the store on each access, so nothing is
' cached except the trial flag. Callers check blnTimeToReset and then call DoReset to zero the
' count and move the reset time forward.
Namespace EMP
Public Class Quota

    ''' <summary>
    ''' The VersionInfo constructor fills MaxEmails from its shared Version field, so the trial flag
    ''' is fixed once this object is built.
    ''' </summary>
    Dim clsVersionInfo As New VersionInfo
    Dim blnTrial As Boolean

    Sub New()
        ' With the shown VersionInfo, only Version 0 sets MaxEmails above zero (to 25); every
        ' other version leaves it at 0, so the object is not in trial mode.
        If clsVersionInfo.MaxEmails > 0 Then
            'This is a trial version
            blnTrial = True
        End If

    End Sub

    Public Property EmailService() As String
        Get
            Return GetSetting("EMP", "Settings", "Service", "")
        End Get
        Set(ByVal Value As String)
            SaveSetting("EMP", "Settings", "Service", Value.ToString)
        End Set
    End Property

    Public Property IsQuota() As Boolean
        Get
            'Quota should always be true for trial...
            If blnTrial Then
                Return True
            Else
                ' A missing key defaults to "True", so the quota is on unless it was saved as off;
                ' stored text other than True/False makes Boolean.Parse throw.
                Return Boolean.Parse(GetSetting("EMP", "Settings", "IsQuota", "True"))
            End If
        End Get
        Set(ByVal Value As Boolean)
            Dim strBoolean As String

            ' Writes the exact text Boolean.Parse accepts, so the getter can read it back.
            If Value Then
                strBoolean = "True"
            Else
                strBoolean = "False"
            End If

            SaveSetting("EMP", "Settings", "IsQuota", strBoolean)
        End Set
    End Property

    Public Property EmailCount() As Integer
        Get
            ' A missing key gives 0; stored text that is not an integer makes Integer.Parse throw.
            Return Integer.Parse(GetSetting("EMP", "Settings", "Emails", "0"))
        End Get
        Set(ByVal Value As Integer)
            SaveSetting("EMP", "Settings", "Emails", Value.ToString)
        End Set
    End Property

    Public Property TotalEmails() As Integer
        Get
            If blnTrial Then
                ' The setter still saves TotalEmails in trial mode, but this getter ignores the
                ' saved value.
                Return clsVersionInfo.MaxEmails
            Else
                Return Integer.Parse(GetSetting("EMP", "Settings", "TotalEmails", "0"))
            End If
        End Get
        Set(ByVal Value As Integer)
            SaveSetting("EMP", "Settings", "TotalEmails", Value.ToString)
        End Set
    End Property

    ''' <summary>
    ''' Stored by ordinal (Monthly 0, Hourly 1, Daily 2, TotalLimit 3), so reordering members
    ''' changes the meaning of saved settings.
    ''' </summary>
    Enum EnumQuotaType
        Monthly
        Hourly
        Daily
        TotalLimit
    End Enum

    Public Property QuotaType() As EnumQuotaType
        Get
            If blnTrial Then
                Return EnumQuotaType.Daily
            Else
                ' A missing key gives "0", which is Monthly. CType does no range check, so a
                ' stored "7" yields value 7, which matches no case here or in DoReset.
                Return CType(Integer.Parse(GetSetting("EMP", "Settings", "QuotaType", "0")), EnumQuotaType)
            End If
        End Get
        Set(ByVal Value As EnumQuotaType)
            SaveSetting("EMP", "Settings", "QuotaType", CStr(CInt(Value)))
        End Set
    End Property
    Public ReadOnly Property QuotaTypeString() As String
        Get
            ' TotalLimit and any out-of-range value both fall to Case Else and give "".
            Select Case QuotaType
                Case EnumQuotaType.Monthly
                    Return "month"
                Case EnumQuotaType.Hourly
                    Return "hour"
                Case EnumQuotaType.Daily
                    Return "day"
                Case Else
                    Return ""
            End Select
        End Get
    End Property

    Public Property ResetDate() As Date
        Get
            ' A missing key defaults to the current time, so blnTimeToReset is true at once. The
            ' text is written and parsed in the current culture's date format.
            Return Date.Parse(GetSetting("EMP", "Settings", "Reset", Now.ToString))
        End Get
        Set(ByVal Value As Date)
            SaveSetting("EMP", "Settings", "Reset", Value.ToString)
        End Set
    End Property

    'Checks whether it is time to reset or not
    Public Function blnTimeToReset() As Boolean
        ' Inclusive: with ResetDate 10:00 and Now 10:00 the result is True.
        Return Now >= ResetDate
    End Function

    'Resets the EmailCount variable and changes the new ResetDate
    Public Sub DoReset()

        With Me
            Select Case .QuotaType
                Case EnumQuotaType.Hourly
                    ' Counts from the time of the call, not from the old ResetDate; a reset at
                    ' 10:17 sets the next reset to 11:17.
                    .ResetDate = DateAdd(DateInterval.Hour, 1, DateTime.Now)
                    .EmailCount = 0
                Case EnumQuotaType.Daily
                    .ResetDate = DateAdd(DateInterval.Day, 1, DateTime.Now)
                    .EmailCount = 0
                Case EnumQuotaType.Monthly
                    .ResetDate = DateAdd(DateInterval.Month, 1, DateTime.Now)
                    .EmailCount = 0
                ' ResetDate is left unchanged, so once it has passed, blnTimeToReset keeps
                ' returning True.
                Case EnumQuotaType.TotalLimit
                    .EmailCount = 0
            End Select
        End With

    End Sub

End Class
End Namespace
