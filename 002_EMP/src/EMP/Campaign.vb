Imports Chilkat
Imports Microsoft.Win32


Namespace EMP
''' <summary>
''' Plain data holder for one campaign. A new campaign starts as Draft, sends once, and has
''' scheduling, throttling and open tracking turned off.
''' </summary>
Public Class Campaign
    Private intCampaignID As Integer = 0
    Private strCampaignName As String = ""
    Private blnScheduleEnabled As Boolean = False
    ''' <summary>
    ''' The current time passes through its short time string before being stored as a Date, so it
    ''' keeps only what the current culture's short time format shows.
    ''' </summary>
    Private dtStartTime As Date = Now().ToShortTimeString()
    ''' <summary>
    ''' Built the same way from the short date string, so the time of day is midnight.
    ''' </summary>
    Private dtStartDate As Date = Now().ToShortDateString()
    Private intRepeatEvery As Integer = 0
    Private strRepeatInterval As String = ""
    ''' <summary>
    ''' New Date() is Date.MinValue until a run is recorded.
    ''' </summary>
    Private dtLastRun As Date = New Date()
    Private intUnsubscribeCount As Integer = 0
    Private intBounceBackCount As Integer = 0
    Private intMessageCount As Integer = 0
    Private intSuccessCount As Integer = 0
    Private intFailureCount As Integer = 0
    Private blnThrottleEnabled As Boolean = False
    Private intThrottleEvery As Integer = 0
    Private intThrottleNumber As Integer = 0
    Private strGUID As String = ""
    Private intStatus As enumStatus = enumStatus.Draft
    ''' <summary>
    ''' Defaults to True, unlike the other flags, which start False.
    ''' </summary>
    Private blnSendOnce As Boolean = True
    Private blnOpenTracking As Boolean = False

    ''' <summary>
    ''' Each member has an explicit number, so reordering them does not change the values.
    ''' </summary>
    Public Enum enumStatus
        Draft = 0
        Cancelled = 1
        Running = 2
        Sent = 3
    End Enum

    Public Property SendOnce As Boolean
        Get
            Return blnSendOnce
        End Get
        Set(ByVal value As Boolean)
            blnSendOnce = value
        End Set
    End Property

    Public Property OpenTracking As Boolean
        Get
            Return blnOpenTracking
        End Get
        Set(ByVal value As Boolean)
            blnOpenTracking = value
        End Set
    End Property

    Public Property Status As enumStatus
        Get
            Return intStatus
        End Get
        Set(ByVal value As enumStatus)
            intStatus = value
        End Set
    End Property

    Public Property CampaignID() As Integer
        Get
            Return intCampaignID
        End Get
        Set(ByVal value As Integer)
            intCampaignID = value
        End Set
    End Property

    Public Property CampaignName() As String
        Get
            Return strCampaignName
        End Get
        Set(ByVal value As String)
            strCampaignName = value
        End Set
    End Property

    Public Property ScheduleEnabled() As Boolean
        Get
            Return blnScheduleEnabled
        End Get
        Set(ByVal value As Boolean)
            blnScheduleEnabled = value
        End Set
    End Property

    Public Property StartTime() As Date
        Get
            Return dtStartTime
        End Get
        Set(ByVal Value As Date)
            dtStartTime = Value
        End Set
    End Property

    Public Property StartDate() As Date
        Get
            Return dtStartDate
        End Get
        Set(ByVal value As Date)
            dtStartDate = value
        End Set
    End Property

    Public Property RepeatEvery() As Integer
        Get
            Return intRepeatEvery
        End Get
        Set(ByVal value As Integer)
            intRepeatEvery = value
        End Set
    End Property

    Public Property RepeatInterval() As String
        Get
            Return strRepeatInterval
        End Get
        Set(ByVal value As String)
            strRepeatInterval = value
        End Set
    End Property

    Public Property LastRun() As Date
        Get
            Return dtLastRun
        End Get
        Set(ByVal value As Date)
            dtLastRun = value
        End Set
    End Property

    Public Property UnsubscribeCount() As Integer
        Get
            Return intUnsubscribeCount
        End Get
        Set(ByVal value As Integer)
            intUnsubscribeCount = value
        End Set
    End Property

    Public Property BounceBackCount() As Integer
        Get
            Return intBounceBackCount
        End Get
        Set(ByVal value As Integer)
            intBounceBackCount = value
        End Set
    End Property

    Public Property MessageCount() As Integer
        Get
            Return intMessageCount
        End Get
        Set(ByVal value As Integer)
            intMessageCount = value
        End Set
    End Property

    Public Property SuccessCount() As Integer
        Get
            Return intSuccessCount
        End Get
        Set(ByVal value As Integer)
            intSuccessCount = value
        End Set
    End Property

    Public Property FailureCount() As Integer
        Get
            Return intFailureCount
        End Get
        Set(ByVal value As Integer)
            intFailureCount = value
        End Set
    End Property

    Public Property ThrottleEnabled() As Boolean
        Get
            Return blnThrottleEnabled
        End Get
        Set(ByVal value As Boolean)
            blnThrottleEnabled = value
        End Set
    End Property

    Public Property ThrottleEvery() As Integer
        Get
            Return intThrottleEvery
        End Get
        Set(ByVal value As Integer)
            intThrottleEvery = value
        End Set
    End Property

    Public Property ThrottleNumber() As Integer
        Get
            Return intThrottleNumber
        End Get
        Set(ByVal value As Integer)
            intThrottleNumber = value
        End Set
    End Property

    Public Property GUID() As String
        Get
            Return strGUID
        End Get
        Set(ByVal value As String)
            strGUID = value
        End Set
    End Property
End Class

End Namespace
