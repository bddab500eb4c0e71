' Loads the signature stored under id 1 into the HTML editor, then saves the editor's HTML back
' through the database object and hides the form.
Namespace EMP
Public Class frmSignature
    Private clsDB As New Database
    Private clsSignature As Signature = Nothing

    Private Sub frmSignature_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadSignature()

        ' The editor's own save and spell-check buttons are hidden, so edits are saved only
        ' through btnSave.
        txtHTML._factoryBtnSave.Visible = False
        txtHTML._factoryBtnSpellCheck.Visible = False

    End Sub
    
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveSignature()

        Me.Hide()

    End Sub
 
    Private Sub SaveSignature()

        ' Nothing here means LoadSignature found no stored signature, so a new one is created
        ' before saving.
        If clsSignature Is Nothing Then clsSignature = New Signature

        clsSignature.SignatureText = txtHTML.BodyHtml

        clsDB.SaveSignature(clsSignature)

    End Sub
  
    Private Sub LoadSignature()

        clsSignature = clsDB.GetSignature(1)

        If clsSignature IsNot Nothing Then
            txtHTML.BodyHtml = clsSignature.SignatureText
        End If

    End Sub
End Class
End Namespace
