Namespace EMP
''' <summary>
''' Shows the page named by URL (a web address or a local file). Set URL before Show; setting it on
''' a window that is already open loads the new page.
''' </summary>
Public Class frmWeb
    Private strURL As String = ""

    Public Property URL() As String
        Get
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = value
            If Me.IsHandleCreated Then wb.Navigate(strURL)
        End Set
    End Property

    Private Sub frmWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wb.ScriptErrorsSuppressed = True
        wb.Navigate(strURL)
    End Sub
End Class
End Namespace
