Namespace EMP
''' <summary>
''' Lists the tables of an Access database (filled by addItem) and raises done when one is picked;
''' the caller then reads tablename.
''' </summary>
Public Class frmTblSelector
    Public Delegate Sub finished()
    Public Event done As finished
    Private strTable As String = ""

    Public ReadOnly Property tablename() As String
        Get
            Return strTable
        End Get
    End Property

    Public Sub addItem(ByVal strName As String)
        lstTables.Items.Add(strName)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, lstTables.DoubleClick
        If lstTables.SelectedItem Is Nothing Then Exit Sub
        strTable = lstTables.SelectedItem.ToString
        RaiseEvent done()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub
End Class
End Namespace
