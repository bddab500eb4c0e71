Imports Chilkat
Imports System.IO
Imports Microsoft.Win32

Namespace EMP
''' <summary>
''' One recipient's delivery result within a campaign. The constructor sets every date to
''' Date.MinValue as its unset value and every flag to False.
''' </summary>
Public Class CampaignResult
    Private intCID As Integer = 0
    Private strEmail As String = ""
    Private blnSuccess As Boolean = False
    Private blnBounced As Boolean = False
    Private blnUnsubscribed As Boolean = False
    Private dtLogDate As Date
    Private dtBounceDate As Date
    Private dtUnsubscribeDate As Date
    Private blnOpened As Boolean = False
    Private dtOpenDate As Date
    Private intNumOPens As Integer

    Public Sub New()
        intCID = 0
        strEmail = ""
        blnSuccess = False
        blnBounced = False
        blnUnsubscribed = False
        dtLogDate = Date.MinValue
        dtBounceDate = Date.MinValue
        dtUnsubscribeDate = Date.MinValue
        blnOpened = False
        dtOpenDate = Date.MinValue
        intNumOPens = 0
    End Sub

    Public Property LogDate() As Date
        Get
            Return Me.dtLogDate
        End Get
        Set(ByVal value As Date)
            dtLogDate = value
        End Set
    End Property

    Public Property BounceDate() As Date
        Get
            Return Me.dtBounceDate
        End Get
        Set(ByVal Value As Date)
            dtBounceDate = Value
        End Set
    End Property

    Public Property UnsubscribeDate() As Date
        Get
            Return Me.dtUnsubscribeDate
        End Get
        Set(ByVal Value As Date)
            dtUnsubscribeDate = Value
        End Set
    End Property

    Public Property CID() As Integer
        Get
            Return Me.intCID
        End Get
        Set(ByVal value As Integer)
            intCID = value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return Me.strEmail
        End Get
        Set(ByVal value As String)
            Me.strEmail = value
        End Set
    End Property


    Public Property Success() As Boolean
        Get
            Return Me.blnSuccess
        End Get
        Set(ByVal value As Boolean)
            Me.blnSuccess = value
        End Set
    End Property

    Public Property Bounced() As Boolean
        Get
            Return Me.blnBounced
        End Get
        Set(ByVal Value As Boolean)
            blnBounced = Value
        End Set
    End Property

    Public Property Unsubscribed() As Boolean
        Get
            Return Me.blnUnsubscribed
        End Get
        Set(ByVal Value As Boolean)
            blnUnsubscribed = Value
        End Set
    End Property

    Public Property Opened() As Boolean
        Get
            Return Me.blnOpened
        End Get
        Set(ByVal Value As Boolean)
            blnOpened = Value
        End Set
    End Property

    Public Property OpenDate() As Date
        Get
            Return dtOpenDate
        End Get
        Set(ByVal value As Date)
            dtOpenDate = value
        End Set
    End Property

    Public Property NumOpens() As Integer
        Get
            Return intNumOPens
        End Get
        Set(ByVal value As Integer)
            intNumOPens = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the undeliverable folder from HKLM\SOFTWARE\Chilkat Software, Inc.\SMTPQ and returns
    ''' -1 if a key is missing or the path cannot be read. For each message whose campaign and
    ''' recipient match a stored result, it marks that result failed, saves it and deletes the file.
    ''' It returns how many results were marked.
    ''' </summary>
    Public Function UpdateSendFailures() As Integer
        Dim CID As Integer
        Dim strFilelist() As String
        Dim strFile As String
        Dim strUnDelivDir As String = ""
        Dim strReturnPath As String
        Dim intNumFailures As Double
        Dim srl As Microsoft.Win32.RegistryKey = Nothing
        Dim srlKey1 As RegistryKey = Nothing
        Dim srlKey2 As RegistryKey = Nothing
        Dim SMTPQKey As RegistryKey = Nothing
        Dim eml As Chilkat.Email = New Chilkat.Email
        Dim camresult As CampaignResult = New CampaignResult()
        Dim db As EMP.Database = New EMP.Database
        srl = Registry.LocalMachine
        srlKey1 = srl.OpenSubKey("SOFTWARE", False)
        If (srlKey1 Is Nothing) Then
            Return -1
        End If
        Try
            srlKey2 = srlKey1.OpenSubKey("Chilkat Software, Inc.", False)
        Catch
        End Try
        If (srlKey2 Is Nothing) Then
            srlKey1.Close()
            Return -1
        End If
        Try
            SMTPQKey = srlKey2.OpenSubKey("SMTPQ", False)
        Catch
        End Try
        If (SMTPQKey Is Nothing) Then
            srlKey2.Close()
            srlKey1.Close()
            Return -1
        End If
        ' get listing of files in folder
        Try
            ' If the UndelivDir value is absent, "undeliverable" is used, which is a relative path
            ' resolved against the process's working directory.
            strUnDelivDir = SMTPQKey.GetValue("UndelivDir", strUnDelivDir + "undeliverable")
        Catch
            Return -1
        Finally
            SMTPQKey.Close()
            srlKey2.Close()
            srlKey1.Close()
        End Try
        ' An UndelivDir value set to an empty string also ends with -1.
        If strUnDelivDir = "" Then
            Return -1
        End If
        strFilelist = Directory.GetFiles(strUnDelivDir)
        For Each strFile In strFilelist

            camresult = Nothing
            eml = New Chilkat.Email
            eml.LoadEml(strFile)
            ' The X-CID header carries the campaign ID that pairs with the address in the lookup
            ' below.
            CID = CInt(eml.GetHeaderField("X-CID"))
            ' The first To address is taken as the recipient whose delivery failed.
            strReturnPath = eml.GetTo(0)
            ' Skipping here also skips the delete, so a message with no To address stays in the
            ' folder and is read again on every call.
            If strReturnPath = "" Then
                Continue For
            End If

            db.BatchMode = True
            camresult = db.GetCampaignResult(CID, strReturnPath)
            ' Unmatched messages are likewise kept, not deleted. BatchMode stays True for them
            ' because it is only cleared after a save.
            If camresult Is Nothing Then
                Continue For
            Else
                camresult.Success = False
                ' Counted only when a stored result was found and updated.
                intNumFailures = intNumFailures + 1
                Try
                    ' The file's creation time becomes the failure date. If the file info cannot
                    ' be read, Now() is used instead.
                    camresult.LogDate = New FileInfo(strFile).CreationTime
                Catch
                    camresult.LogDate = Now()
                End Try
                db.SaveCampaignResult(camresult)
                db.BatchMode = False
            End If


            ' Only matched messages reach this point, so a file is removed only after its failure
            ' has been saved.
            Dim bKeepTrying As Boolean = True
            While bKeepTrying
                Try
                    File.Delete(strFile)
                    bKeepTrying = False
                Catch
                    bKeepTrying = False
                End Try
            End While
        Next
        db = Nothing
        camresult = Nothing
        ' intNumFailures is a Double and is converted to Integer on return.
        Return intNumFailures
    End Function

End Class
End Namespace
