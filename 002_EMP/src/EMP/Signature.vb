' Plain data record: a titled signature text linked through SettingsID.
Namespace EMP
Public Class Signature

    Public Property SignatureID As Integer
    Public Property SettingsID As Integer
    Public Property Title As String
    Public Property SignatureText As String

End Class
End Namespace
