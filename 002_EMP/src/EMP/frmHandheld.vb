Namespace EMP
Public Class frmHandheld
    ''' <summary>
    ''' Shows the given HTML in the browser placed over the phone picture.
    ''' </summary>
    Public Sub LoadURL(ByVal strText As String)
        wb.DocumentText = strText
        wb.Refresh()
    End Sub
End Class
End Namespace
