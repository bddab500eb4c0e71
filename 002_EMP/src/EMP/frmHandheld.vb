' Shows supplied HTML text in the wb browser control, refreshing it before replacing the content.
Namespace EMP
Public Class frmHandheld
    Public Sub LoadURL(ByVal strText As String)
        wb.Refresh()
        wb.DocumentText = strText
    End Sub
End Class
End Namespace
