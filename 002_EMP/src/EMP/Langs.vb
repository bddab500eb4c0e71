Namespace EMP
''' <summary>
''' The character encodings offered in frmMail's encoding menu: the language (display name) of
''' each encoding the system knows, with its charset name.
''' </summary>
Public Class Langs
    Public Class Encod
        Public Language As String
        Public Charset As String
    End Class

    Public Function GetLanguages() As List(Of Encod)
        Dim lst As New List(Of Encod)
        For Each ei As System.Text.EncodingInfo In System.Text.Encoding.GetEncodings()
            Dim en As New Encod
            en.Language = ei.DisplayName
            en.Charset = ei.Name
            lst.Add(en)
        Next
        Return lst
    End Function
End Class
End Namespace
