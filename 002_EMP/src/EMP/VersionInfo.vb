' Picks a feature set from the shared Version field. The constructor copies that version's email
' limit, feature flags, database folder and title into public fields. Because Version is shared,
' every instance built afterward, including the one Quota creates, uses the same branch. Changing
' Version affects only instances constructed after the change.
Namespace EMP
Public Class VersionInfo
    Dim clsSettings As Settings
    Dim clsDB As Database

    Public Enum AppVersion
        FreeVersion = 0
        ProfessionalVersion = 1
        SmallBusinessVersion = 2
        EnterpriseVersion = 3
        ProMail = 4
    End Enum

    Public Debug As Boolean = False

    ''' <summary>
    ''' Quota treats any value above 0 as trial mode and uses it as the total email limit.
    ''' </summary>
    Public MaxEmails As Integer
    Public ViralMessage As Boolean
    Public Reports As Boolean
    Public CampaignScheduler As Boolean
    Public Popups As Boolean
    Public MultipleUsers As Boolean
    Public MultipleSMTP As Boolean
    Public Templates As Boolean
    Public AccessDB As Boolean
    ''' <summary>
    ''' Kept for every version except 3, which clears it to "".
    ''' </summary>
    Public DBFolder As String = "emp4_4"
    Public Title As String
    ''' <summary>
    ''' One value for the whole process; 2 routes the constructor to the Small Business branch.
    ''' </summary>
    Public Shared Version As Integer = AppVersion.SmallBusinessVersion
    ''' <summary>
    ''' The initializer runs when an instance is built, so it records the Version in effect at that
    ''' moment.
    ''' </summary>
    Public TheVersion As Integer = Version

    Sub New()
        ' The case labels are raw numbers matching AppVersion. Value 1 (ProfessionalVersion), or
        ' any other value, matches no case, leaving MaxEmails at 0, the flags False and Title as
        ' Nothing.
        Select Case Version

            'Free Version
            Case 0
                ' A value of 25 puts Quota into trial mode: the quota is forced on, the period is
                ' daily and the total is 25.
                MaxEmails = 25
                ViralMessage = True
                Reports = False
                CampaignScheduler = False
                Popups = True
                MultipleUsers = False
                MultipleSMTP = True
                Templates = False
                AccessDB = True
                Title = "Email Marketing Pro - Lite Version"

                'Small Business Version
            Case 2
                MaxEmails = 0
                ViralMessage = False
                Reports = True
                CampaignScheduler = True
                Popups = False
                MultipleUsers = False
                MultipleSMTP = True
                Templates = True
                AccessDB = True
                Title = "Email Marketing Pro - Small Business Version"

                'Enterprise Version
            Case 3
                MaxEmails = 0
                ViralMessage = False
                Reports = True
                CampaignScheduler = True
                Popups = False
                MultipleUsers = True
                MultipleSMTP = True
                Templates = True
                ' The only branch that turns AccessDB off and clears DBFolder.
                AccessDB = False
                DBFolder = ""
                Title = "Email Marketing Pro - Enterprise Version"

                'ProMail version
            Case 4
                MaxEmails = 0
                ViralMessage = False
                Reports = True
                CampaignScheduler = True
                Popups = False
                MultipleUsers = False
                ' The only branch that sets MultipleSMTP to False.
                MultipleSMTP = False
                Templates = True
                AccessDB = True
                Title = "Email Marketing Pro - ProMail Version"

        End Select

    End Sub


End Class
End Namespace
