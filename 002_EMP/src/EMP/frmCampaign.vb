Namespace EMP
''' <summary>
''' Names a campaign. With btnSave reading "Next" (File menu, New Campaign) the name goes on into
''' the campaign wizard, which stores the campaign on leaving its first step; otherwise ("Rename")
''' campaign intCampaignID is renamed.
''' </summary>
Public Class frmCampaign

    Public intCampaignID As Integer
    Private clsDB As New Database

    ''' <summary>
    ''' Set intCampaignID first; this puts that campaign's name in the box.
    ''' </summary>
    Public Sub LoadCampagin()
        TextBox1.Text = clsDB.GetCampaign(intCampaignID).CampaignName
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If btnSave.Text = "Next" Then
            ' Opened the same way as the campaign wizard button, with the name given here.
            frmCampaignWiz.Hide()
            frmCampaignWiz.Show()
            frmCampaignWiz.CampaignID = 0
            frmCampaignWiz.InitGUI()
            frmCampaignWiz.txtCampaignName.Text = TextBox1.Text
        Else
            Dim clsCampaign As Campaign = clsDB.GetCampaign(intCampaignID)
            clsCampaign.CampaignName = TextBox1.Text
            clsDB.UpdateCampaignSettings(clsCampaign)
            frmMain.GetCampaigns()
        End If
        Me.Hide()
    End Sub

End Class
End Namespace
