' Shows a running text log of a mail send and records each delivered address against the current
' campaign. QueueTempMessage or QueueSavedMessage replaces clsQ and starts queuing, and DoMailSend
' creates a MailSender for the current CampaignID. Events from MS and clsQ come back into
' SaveResult, AddMessage, AddResult and MailSentEventHandler. All of these share sbText, which is
' copied into txtResults after each change. When Throttle is on, the handlers pause the UI thread
' every MessagesBetweenInterval messages. CampaignID should be set before sending starts, because
' each saved result is stamped with it.
Imports System.Text

Namespace EMP
Public Class frmResults
    Inherits DevComponents.DotNetBar.Office2007Form

    ''' <summary>
    ''' Both fields are WithEvents, so assigning a new instance moves the Handles wiring to it and
    ''' detaches the old one.
    ''' </summary>
    Friend WithEvents MS As MailSender
    Friend WithEvents clsQ As Queue = New Queue()
    Private intInterval As Integer
    Private blnThrottle As Boolean
    Private intMsgNum As Integer

    Private intCampaign As Integer = 0
    Private clsDB As New Database
    ''' <summary>
    ''' Holds the log text shared by AddMessage and AddResult; txtResults is always rebuilt from it,
    ''' never edited directly.
    ''' </summary>
    Private sbText As New StringBuilder()
    Private clsCR As CampaignResult

#Region " Public Properties "
    ''' <summary>
    ''' A fresh Queue is created for each call so that no state from an earlier run carries over.
    ''' </summary>
    Public Sub QueueTempMessage(ByVal intTempMessageID As Integer)
        clsQ = New Queue()
        clsQ.SendTempMessage(intTempMessageID)
    End Sub

    Public Sub QueueSavedMessage(ByVal intSavedMessageID As Integer, ByVal intCampaignID As Integer)
        clsQ = New Queue()
        clsQ.SendSavedMessage(intSavedMessageID, intCampaignID)
    End Sub

    ''' <summary>
    ''' MailSender reads CampaignId, so CampaignID must be assigned before this is called.
    ''' </summary>
    Public Sub DoMailSend()
        MS = New MailSender()
        MS.CampaignId = intCampaign
        MS.SendEmailOLE()
    End Sub


    Public Property CampaignID() As Integer
        Get
            Return intCampaign
        End Get
        Set(ByVal Value As Integer)
            intCampaign = Value
        End Set
    End Property

    Public Property Throttle() As Boolean
        Get
            Return blnThrottle
        End Get
        Set(ByVal Value As Boolean)
            blnThrottle = Value
        End Set
    End Property

    Public Property Interval() As Integer
        Get
            Return intInterval
        End Get
        Set(ByVal Value As Integer)
            intInterval = Value
        End Set
    End Property

    Public Property MessagesBetweenInterval() As Integer
        Get
            Return intMsgNum
        End Get
        Set(ByVal Value As Integer)
            intMsgNum = Value
        End Set
    End Property
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Handles the save event from both the sender and the queue, and always records a success for
    ''' the given address.
    ''' </summary>
    Sub SaveResult(ByVal strEmail As String) Handles MS.SaveResult, clsQ.SaveResult
        clsCR = New CampaignResult()
        clsCR.CID = CampaignID
        clsCR.Email = strEmail
        clsCR.Success = True
        clsDB.SaveCampaignResult(clsCR)
    End Sub

    ''' <summary>
    ''' When throttled, the pause fires when the running count equals MessagesBetweenInterval. For
    ''' example, with 50 and Interval 30, the 50th message resets the queue's counter and sleeps
    ''' 30000 ms. DoEvents paints the waiting note first, because Sleep blocks the UI thread.
    ''' </summary>
    Sub AddMessage(ByVal strMessage As String, ByVal dblCount As Double) Handles clsQ.SendMessage
        If Throttle Then
            If dblCount = MessagesBetweenInterval Then
                clsQ.IntervalNum = 0
                sbText.Append("Waiting " & Interval & " seconds to send the next " & MessagesBetweenInterval & " messages ")
                Me.txtResults.Text = sbText.ToString
                Application.DoEvents()
                Threading.Thread.Sleep(Interval * 1000)
            End If
        End If

        sbText.Append(strMessage & vbCrLf)

        Me.txtResults.Text = sbText.ToString
        ' Errors from moving the caret are swallowed so that the log update still finishes.
        Try
            Me.txtResults.SelectionLength = 0
            Me.txtResults.SelectionStart = txtResults.Text.Length
            txtResults.ScrollToCaret()
        Catch ex As Exception

        End Try
        Application.DoEvents()
    End Sub


    Sub AddResult(ByVal emailAddr As String, _
    ByVal Success As Boolean, _
    ByVal strMsg As String, _
    ByVal intInt As Integer) Handles MS.SendResult
        Dim strFullMsg As String
        If strMsg Is Nothing Then
            strMsg = ""
        End If
        ' An empty address marks summary text, as sent by MailSentEventHandler. That text is
        ' appended as is, with no status prefix, no size check and no throttle.
        If emailAddr = "" Then
            sbText.Append(strMsg)
            Me.txtResults.Text = sbText.ToString
        Else
            If Success Then
                ' A success line ends with a line break before strMsg, while a failure line puts
                ' strMsg on the same line after " - ".
                strFullMsg = emailAddr & " - " & "Successfully sent" & vbCrLf
            Else
                strFullMsg = emailAddr & " - " & "Failure" & " - "
            End If
            strFullMsg &= strMsg
            ' The log is cleared once it passes 5000 characters, before the new line is added, so
            ' only recent results stay visible.
            If sbText.Length > 5000 Then
                sbText = New StringBuilder()
            End If
            sbText.Append(strFullMsg)
            If Throttle Then
                ' Works like the throttle in AddMessage, but it resets the sender's counter and
                ' compares the sender-supplied count intInt.
                If intInt = MessagesBetweenInterval Then
                    MS.IntervalNum = 0
                    strFullMsg = "Waiting " & Interval & " seconds to send the next " & MessagesBetweenInterval & " messages "
                    sbText.Append(strFullMsg)
                    Threading.Thread.Sleep(Interval * 1000)
                End If
            End If
            Me.txtResults.Text = sbText.ToString
            Try
                Me.txtResults.SelectionLength = 0
                Me.txtResults.SelectionStart = txtResults.Text.Length
                txtResults.ScrollToCaret()
            Catch ex As Exception

            End Try
            Application.DoEvents()
        End If
    End Sub

    Private Sub MailSentEventHandler(ByVal intFail As Double, ByVal intSuccess As Double, ByVal intTotal As Double, ByVal msg As String) Handles MS.MessageSent
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'called at the end of MailSender sendEmail when mail queue has been sent
        'Displays results to the user
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim strStart As String = vbCrLf
        Dim strSent As String = ""
        Dim strFailure As String = ""
        Dim strMessageToCustomer As String = ""


        ' Singular and plural wording is picked for each count. For example, total 3, success 2
        ' and fail 1 give "...3 messages." followed by "2 messages were sent successfully and 1
        ' message delivery failed."
        If intTotal = 1 Then
            strStart = "Email Marketing Pro has completed transmitting 1 message."
        Else
            strStart = "Email Marketing Pro has completed transmitting " & intTotal & " messages."
        End If

        If intSuccess = 1 Then
            strSent = "1 message was sent successfully"
        Else
            strSent = intSuccess & " messages were sent successfully"
        End If

        If intFail = 1 Then
            strFailure = "and 1 message delivery failed."
        Else
            strFailure = "and " & intFail & " message deliveries failed."
        End If

        ' A non-empty msg from the sender replaces the whole built summary.
        If msg <> "" Then
            AddResult("", True, msg & vbCrLf & vbCrLf, -1)
        Else
            AddResult("", True, strStart & " " & strSent & " " & strFailure & strMessageToCustomer, -1)
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' The form is hidden rather than closed, so the instance and its log remain available.
        Me.Hide()
    End Sub
#End Region

End Class
End Namespace
