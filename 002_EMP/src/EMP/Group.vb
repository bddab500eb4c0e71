Namespace EMP
''' <summary>
''' One recipient group. ToString gives the name, so list controls show the name while the item
''' keeps its ID.
''' </summary>
Public Class Group
    Public Property ID As Integer = 0
    Public Property Name As String = ""

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class
End Namespace
