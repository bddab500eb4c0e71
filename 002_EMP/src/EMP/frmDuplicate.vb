Namespace EMP
''' <summary>
''' Copies a campaign under a new name, with its saved message and the message's groups. The copy
''' is a draft.
''' </summary>
Public Class frmDuplicate

    Private intCID As Integer
    Private clsDB As New Database

    ''' <summary>
    ''' Picks the campaign to copy and proposes a name for the copy.
    ''' </summary>
    Public Sub LoadMe(ByVal intCampaignID As Integer)
        intCID = intCampaignID
        txtName.Text = "Copy of " & clsDB.GetCampaign(intCampaignID).CampaignName
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim clsCampaign As Campaign = clsDB.GetCampaign(intCID)
        Dim clsMessage As Message
        Dim dsMessages As DataSet = clsDB.GetSavedMessageIDsForCampaign(intCID)
        Dim intNewID As Integer

        ' New rows are found again by their GUIDs, so the copies get new ones.
        clsCampaign.CampaignName = txtName.Text
        clsCampaign.GUID = System.Guid.NewGuid.ToString
        clsCampaign.Status = Campaign.enumStatus.Draft
        intNewID = clsDB.InsertCampaignSettings(clsCampaign)

        If Not clsDB.blnDatasetIsEmpty(dsMessages) Then
            For Each row As DataRow In dsMessages.Tables(0).Rows
                clsMessage = clsDB.GetSavedMessage(row("SavedMessageID"))
                clsMessage.Guid = System.Guid.NewGuid.ToString
                clsMessage.IsSaved = True
                clsMessage.CreateDate = Date.Now
                clsMessage.SavedDate = Date.Now
                clsDB.InsertCampaignMessage(intNewID, clsDB.InsertMessageToSaved(clsMessage))
            Next
        End If

        frmMain.GetCampaigns()
        Me.Hide()
    End Sub

End Class
End Namespace
