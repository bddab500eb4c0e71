Namespace EMP
''' <summary>
''' Adds a message template to the wizard's list: the folder under emailtemplates that holds its
''' index.html (and thumbnails\folder.jpg), the name shown, the ProMail URL and the list position.
''' </summary>
Public Class frmTemplate
    Private clsDB As New Database

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtPath.Text = "" Or txtName.Text = "" Then
            MsgBox("Please enter the template's folder and name.")
            Exit Sub
        End If
        clsDB.SaveTempate(txtPath.Text, txtName.Text, txtURL.Text, CInt(numOrder.Value))
        Me.Hide()
    End Sub
End Class
End Namespace
