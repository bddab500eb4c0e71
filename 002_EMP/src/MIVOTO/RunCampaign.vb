' Starts a campaign by loading its throttle settings into the main form, asking the form to send
' each saved message assigned to the campaign, and then recording the run time.
Imports System.Text

Namespace MIVOTO
Public Class RunCampaign
    Dim intCID As Integer
    Dim dsMsgs As DataSet
    Dim drRow As DataRow
    Dim dsThrottle As DataSet
    Dim clsDB As New Database
    Dim intInterval As Integer
    Dim blnThrottle As Boolean
    Dim intMsgNum As Integer
    Private clsVersionInfo As New VersionInfo
    Private sbText As New System.Text.StringBuilder

    Public Sub New(ByVal intCampaignID As Integer)
        intCID = intCampaignID
    End Sub

    Public Sub Run()
        Dim intCount As Integer = 0
        frmMain.CampaignID = intCID

        dsThrottle = clsDB.GetCampaignThrottle(intCID)
        drRow = Nothing
        ' A campaign with no throttle row, or with no message rows below, jumps to Done, so
        ' nothing is sent and UpdateLastRun is skipped.
        Try
            drRow = dsThrottle.Tables(0).Rows(0)
        Catch ex As Exception
            GoTo Done
        End Try
        frmMain.Throttle = drRow.Item("ThrottleEnabled")
        frmMain.Interval = drRow.Item("ThrottleEvery")
        frmMain.MessagesBetweenInterval = drRow.Item("ThrottleNumber")


        dsMsgs = clsDB.GetCampaignMessages(intCID)
        Try
            drRow = dsMsgs.Tables(0).Rows(0)
        Catch
            GoTo Done
        End Try
        ' Messages are sent one after another through frmMain, which holds the campaign ID and
        ' throttle values set above.
        For Each drRow In dsMsgs.Tables(0).Rows
            frmMain.SendSavedMessage(drRow.Item("SavedMessageID"), intCID)
            intCount += 1
        Next
        clsDB.UpdateLastRun(intCID)
Done:
        dsMsgs = Nothing
        dsThrottle = Nothing
    End Sub

End Class
End Namespace
