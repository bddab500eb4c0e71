Namespace EMP
''' <summary>
''' Plain data holder for one e-mail message (saved, sent or temporary) with the groups it goes to.
''' A new message has ID 0, empty texts and no groups.
''' </summary>
Public Class Message
    Public Property MessageID As Integer = 0
    Public Property Subject As String = ""
    Public Property From As String = ""
    Public Property ReplyTo As String = ""
    ''' <summary>
    ''' Attachment file names, comma separated.
    ''' </summary>
    Public Property Attachment As String = ""
    Public Property Plain As String = ""
    Public Property HTML As String = ""
    Public Property Charset As String = ""
    Public Property Template As String = ""
    Public Property Guid As String = ""
    Public Property IsPlain As Boolean = False
    Public Property IsHTML As Boolean = False
    Public Property IsSaved As Boolean = False
    Public Property IsSent As Boolean = False
    Public Property CreateDate As Date = Now()
    Public Property SavedDate As Date = Now()
    Public Property SentDate As Date
    ''' <summary>
    ''' The recipient groups, as Group objects.
    ''' </summary>
    Public Property Groups As ArrayList = New ArrayList

    ''' <summary>
    ''' The group names, each followed by a comma, as frmMail's To box shows them.
    ''' </summary>
    Public ReadOnly Property GroupString As String
        Get
            Dim strGroups As String = ""
            For Each objGroup As Group In Groups
                strGroups &= objGroup.Name & ","
            Next
            Return strGroups
        End Get
    End Property
End Class
End Namespace
