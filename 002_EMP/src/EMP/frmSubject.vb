Namespace EMP
''' <summary>
''' Edits the subject line of the campaign open in the wizard; the wizard saves it on done.
''' </summary>
Public Class frmSubject

    Public Event done(ByVal strSubject As String)

    ''' <summary>
    ''' Call this before showing, to fill the box with the wizard's current subject.
    ''' </summary>
    Public Sub LoadMe()
        txtSubject.Text = frmCampaignWiz.txtSubject.Text
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        RaiseEvent done(txtSubject.Text)
        Me.Hide()
    End Sub

End Class
End Namespace
