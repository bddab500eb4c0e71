' Saves SMTP and POP3 settings, saves and looks up contact groups, runs outbox inserts, and
' fetches per-campaign report data. Each method that reaches the database checks
' clsVersionInfo.AccessDB and takes one of two paths. The Access path sends an "EXECUTE name"
' command through clsOLE with Access type names such as Text and Yes/No. The SQL Server path sends
' the bare procedure name through clsSQL with "@"-prefixed names and SQL types. In both, a
' parameter list starts as Nothing, is built up by repeated BuildParameterList calls, and is then
' passed to ExecSQLCommand or GetDataSet. Exceptions caught here are shown in a message box and
' not rethrown, so callers see at most a default return value.
Namespace EMP
Partial Public Class Database

    ''' <summary>
    ''' Writes the sender, server, credential, port, timeout and security flags from clsS to the
    ''' settings row keyed by clsS.SettingsID in one procedure call. SettingsID is added last, after
    ''' all the values. Numbers and Booleans become strings through CStr, so a port of 587 is sent
    ''' as "587" and a True flag as "True".
    ''' </summary>
    Public Sub UpdateSMTPSettings(ByVal clsS As Settings)
        Dim strSQL As String = ""
        Dim strParamList(,) As String = Nothing
        ' The Access branch sends thirteen values, and the SQL Server branch below sends the same
        ' thirteen in the same order.
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pUpdateSMTPSettings"
            strParamList = Nothing
            clsOLE.BuildParameterList(strParamList, "inReturnPath", "Text", 0, clsS.ReturnPath)
            clsOLE.BuildParameterList(strParamList, "inSenderEmail", "Text", 0, clsS.SenderEmail)
            clsOLE.BuildParameterList(strParamList, "inSenderName", "Text", 0, clsS.SenderName)
            ' Yes/No values arrive as the strings "True" or "False", because CStr of a Boolean
            ' gives those words.
            clsOLE.BuildParameterList(strParamList, "inSMTPAuthRequired", "Yes/No", 0, CStr(clsS.SMTPAuthRequired))
            clsOLE.BuildParameterList(strParamList, "inSMTPPassword", "Text", 0, clsS.SMTPPassword)
            clsOLE.BuildParameterList(strParamList, "inSMTPPlain", "Yes/No", 0, CStr(clsS.SMTPPlain))
            clsOLE.BuildParameterList(strParamList, "inSMTPServer", "Text", 0, clsS.SMTPServer)
            clsOLE.BuildParameterList(strParamList, "inSMTPPort", "Number", 0, CStr(clsS.SMTPPort))
            clsOLE.BuildParameterList(strParamList, "inSMTPUserName", "Text", 0, clsS.SMTPUserName)
            clsOLE.BuildParameterList(strParamList, "inSMTPTimeout", "Number", 0, CStr(clsS.SMTPTimeout))
            clsOLE.BuildParameterList(strParamList, "inSMTPSSL", "Yes/No", 0, CStr(clsS.SMTPSSL))
            clsOLE.BuildParameterList(strParamList, "inSMTPTLS", "Yes/No", 0, CStr(clsS.SMTPTLS))
            clsOLE.BuildParameterList(strParamList, "inSettingsID", "Number", 0, CStr(clsS.SettingsID))
            ' A failed execute only shows ex.Message, and the method then returns normally, so the
            ' caller gets no sign that nothing was saved.
            Try
                clsOLE.ExecSQLCommand(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else 'SQL
            ' SQL Server takes the bare procedure name rather than an EXECUTE statement.
            strSQL = "pUpdateSMTPSettings"
            strParamList = Nothing
            clsSQL.BuildParameterList(strParamList, "@inReturnPath", "nvarchar", 0, clsS.ReturnPath)
            clsSQL.BuildParameterList(strParamList, "@inSenderEmail", "nvarchar", 0, clsS.SenderEmail)
            clsSQL.BuildParameterList(strParamList, "@inSenderName", "nvarchar", 0, clsS.SenderName)
            ' SMTPAuthRequired and SMTPPlain are the only bit parameters here given 1 as the
            ' fourth argument; the other bits get 0.
            clsSQL.BuildParameterList(strParamList, "@inSMTPAuthRequired", "bit", 1, CStr(clsS.SMTPAuthRequired))
            clsSQL.BuildParameterList(strParamList, "@inSMTPPassword", "nvarchar", 0, clsS.SMTPPassword)
            clsSQL.BuildParameterList(strParamList, "@inSMTPPlain", "bit", 1, CStr(clsS.SMTPPlain))
            clsSQL.BuildParameterList(strParamList, "@inSMTPServer", "nvarchar", 0, clsS.SMTPServer)
            clsSQL.BuildParameterList(strParamList, "@inSMTPPort", "int", 0, CStr(clsS.SMTPPort))
            clsSQL.BuildParameterList(strParamList, "@inSMTPUserName", "nvarchar", 0, clsS.SMTPUserName)
            clsSQL.BuildParameterList(strParamList, "@inSMTPTimeout", "int", 0, CStr(clsS.SMTPTimeout))
            clsSQL.BuildParameterList(strParamList, "@inSMTPSSL", "bit", 0, CStr(clsS.SMTPSSL))
            clsSQL.BuildParameterList(strParamList, "inSMTPTLS", "bit", 0, CStr(clsS.SMTPTLS))
            clsSQL.BuildParameterList(strParamList, "@inSettingsID", "int", 0, CStr(clsS.SettingsID))
            Try
                clsSQL.ExecSQLCommand(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Saves the POP3 mailbox values and the subscribe, unsubscribe and bounce-back keyword
    ''' settings for the row keyed by clsS.SettingsID. Unlike UpdateSMTPSettings, errors are shown
    ''' with ex.ToString, which includes the exception type and stack trace, not only the message.
    ''' </summary>
    Public Sub UpdatePopSettings(ByVal clsS As Settings)
        Dim strSQL As String = ""
        Dim strParamList(,) As String = Nothing
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pUpdatePOPSettings"
            strParamList = Nothing
            clsOLE.BuildParameterList(strParamList, "@inPOP3Server", "Text", 0, clsS.POP3Server)
            ' PopPort is sent as text in both branches, so CStr turns a port such as 110 into
            ' "110".
            clsOLE.BuildParameterList(strParamList, "@inPopPort", "Text", 0, CStr(clsS.PopPort))
            clsOLE.BuildParameterList(strParamList, "@inPopUserName", "Text", 0, clsS.PopUserName)
            clsOLE.BuildParameterList(strParamList, "@inPopPassword", "Text", 0, clsS.PopPassword)
            ' POPBeforeSMTP is always saved as True, whatever clsS holds.
            clsOLE.BuildParameterList(strParamList, "@inPOPBeforeSMTP", "Yes/No", 0, CStr(True))
            ' The three keyword lists are the only parameters in this method given 50 as the
            ' fourth argument instead of 0, in both branches.
            clsOLE.BuildParameterList(strParamList, "@inBBWords", "Text", 50, clsS.BouceBackWords)
            clsOLE.BuildParameterList(strParamList, "@inUnsubscribeWords", "Text", 50, clsS.UnsubscribeWords)
            clsOLE.BuildParameterList(strParamList, "@inUnsubscribeWeb", "Yes/No", 0, CStr(clsS.UnsubscribeWeb))
            clsOLE.BuildParameterList(strParamList, "@inUnsubscribeMail", "Yes/No", 0, CStr(clsS.UnsubscribeMail))
            clsOLE.BuildParameterList(strParamList, "@inSubscribeMail", "Yes/No", 0, CStr(clsS.SubscribeMail))
            clsOLE.BuildParameterList(strParamList, "@inSubscribeWords", "Text", 50, clsS.SubscribeWords)
            clsOLE.BuildParameterList(strParamList, "@inPOPSSL", "Yes/No", 0, CStr(clsS.POPSSL))
            clsOLE.BuildParameterList(strParamList, "@inSettingsID", "Number", 0, CStr(clsS.SettingsID))
            Try
                clsOLE.ExecSQLCommand(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        Else
            strSQL = "pUpdatePOPSettings"
            strParamList = Nothing
            clsSQL.BuildParameterList(strParamList, "@inPOP3Server", "nvarchar", 0, clsS.POP3Server)
            clsSQL.BuildParameterList(strParamList, "@inPopPort", "nvarchar", 0, CStr(clsS.PopPort))
            clsSQL.BuildParameterList(strParamList, "@inPopUserName", "nvarchar", 0, clsS.PopUserName)
            clsSQL.BuildParameterList(strParamList, "@inPopPassword", "nvarchar", 0, clsS.PopPassword)
            clsSQL.BuildParameterList(strParamList, "@inPOPBeforeSMTP", "bit", 0, CStr(True))
            clsSQL.BuildParameterList(strParamList, "@inBBWords", "nvarchar", 50, clsS.BouceBackWords)
            clsSQL.BuildParameterList(strParamList, "@inUnsubscribeWords", "nvarchar", 50, clsS.UnsubscribeWords)
            clsSQL.BuildParameterList(strParamList, "@inUnsubscribeWeb", "bit", 0, CStr(clsS.UnsubscribeWeb))
            clsSQL.BuildParameterList(strParamList, "@inUnsubscribeMail", "bit", 0, CStr(clsS.UnsubscribeMail))
            clsSQL.BuildParameterList(strParamList, "@inSubscribeMail", "bit", 0, CStr(clsS.SubscribeMail))
            clsSQL.BuildParameterList(strParamList, "@inSubscribeWords", "nvarchar", 50, clsS.SubscribeWords)
            clsSQL.BuildParameterList(strParamList, "@inPOPSSL", "bit", 0, CStr(clsS.POPSSL))
            clsSQL.BuildParameterList(strParamList, "@inSettingsID", "int", 0, CStr(clsS.SettingsID))
            Try
                clsSQL.ExecSQLCommand(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Treats a missing DataSet, one with no tables, or one whose first table has no rows as empty.
    ''' Only the first table is checked, so rows in later tables do not count. When none of the
    ''' three tests matches, the function reaches its end and returns the Boolean default, False.
    ''' </summary>
    Public Function blnDatasetIsEmpty(ByRef ds As DataSet) As Boolean
        ' The checks run in this order so each one touches an object only after the one before it
        ' is known to exist. For example, ds.Tables is never read when ds is Nothing.
        If ds Is Nothing Then Return True
        If ds.Tables.Count = 0 Then Return True
        If ds.Tables(0).Rows.Count = 0 Then Return True
    End Function

    ''' <summary>
    ''' Loads the full group list through pGetGroups and compares each row's Name with strGroup
    ''' using =, stopping at the first match. The whole list is fetched on every call, so the cost
    ''' grows with the number of groups.
    ''' </summary>
    Public Function blnGroupExists(ByVal strGroup As String) As Boolean
        Dim strSQL As String = ""
        Dim dsGroups As DataSet
        ' The result stays False if the fetch or the row scan throws, because the Catch only shows
        ' the message.
        blnGroupExists = False
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetGroups"
        Else
            strSQL = "pGetGroups"
        End If
        ' The query text is chosen above and the helper is chosen again here, so both choices
        ' depend on the same AccessDB flag.
        Try
            If clsVersionInfo.AccessDB Then
                dsGroups = clsOLE.GetDataSet(strSQL, Nothing, Nothing)
            Else
                dsGroups = clsSQL.GetDataSet(strSQL, Nothing, Nothing)
            End If

            Dim drow As DataRow
            For Each drow In dsGroups.Tables(0).Rows
                ' Exit For stops at the first matching row, so duplicate names still give True.
                If strGroup = drow.Item("Name") Then
                    blnGroupExists = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        dsGroups = Nothing
    End Function

    ''' <summary>
    ''' A group number of -1 means a new group, and only the name goes to pInsertGroup. Any other
    ''' value runs pUpdateGroup, with the ID appended after the name. For example, SaveGroup(-1,
    ''' "Staff") inserts a group, while SaveGroup(7, "Staff") sends "Staff" and then 7.
    ''' </summary>
    Public Sub SaveGroup(ByVal intGroupNum As Integer, ByVal strGroupName As String)
        Dim strParamList(,) As String = Nothing
        Dim strSQL As String = ""
        ' The name parameter is built first, in its own check, so the insert and update calls
        ' below both start from it.
        If clsVersionInfo.AccessDB Then
            clsOLE.BuildParameterList(strParamList, "inName", "Text", 0, strGroupName)
        Else 'SQL
            clsSQL.BuildParameterList(strParamList, "@inName", "nvarchar", 0, strGroupName)
        End If
        If clsVersionInfo.AccessDB Then
            'Access Version
            If intGroupNum = -1 Then
                strSQL = "EXECUTE pInsertGroup"
                Try
                    clsOLE.ExecSQLCommand(strSQL, strParamList, Nothing)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else 'Update
                strSQL = "EXECUTE pUpdateGroup"
                clsOLE.BuildParameterList(strParamList, "inID", "Number", 0, CStr(intGroupNum))
                Try
                    clsOLE.ExecSQLCommand(strSQL, strParamList, Nothing)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            'SQL Version
            If intGroupNum = -1 Then
                strSQL = "pInsertGroup"
                Try
                    clsSQL.ExecSQLCommand(strSQL, strParamList, Nothing)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                strSQL = "pUpdateGroup"
                clsSQL.BuildParameterList(strParamList, "@inID", "int", 0, CStr(intGroupNum))
                Try
                    clsSQL.ExecSQLCommand(strSQL, strParamList, Nothing)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

    End Sub
    ''' <summary>
    ''' Runs pInsertSavedToOutbox for one message and campaign. In both branches the campaign ID is
    ''' added before the message ID.
    ''' </summary>
    Public Sub InsertSavedToOutbox(ByVal intMessageID As Integer, ByVal intCampaignID As Integer)
        Dim strSQL As String = ""
        Dim strParamList(,) As String = Nothing
        If clsVersionInfo.AccessDB Then
            strParamList = Nothing
            strSQL = "EXECUTE pInsertSavedToOutbox"
            clsOLE.BuildParameterList(strParamList, "inCampaignID", "Number", 0, CStr(intCampaignID))
            clsOLE.BuildParameterList(strParamList, "inMessageID", "Number", 0, CStr(intMessageID))
            Try
                clsOLE.ExecSQLCommand(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            strParamList = Nothing
            strSQL = "pInsertSavedToOutbox"
            clsSQL.BuildParameterList(strParamList, "@inCampaignID", "int", 0, CStr(intCampaignID))
            clsSQL.BuildParameterList(strParamList, "@inMessageID", "int", 0, CStr(intMessageID))
            Try
                clsSQL.ExecSQLCommand(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as InsertSavedToOutbox, but runs pInsertTempToOutbox and sends only
    ''' the message ID.
    ''' </summary>
    Public Sub InsertTempToOutbox(ByVal intMessageID As Integer)
        Dim strSQL As String = ""
        Dim strParamList(,) As String = Nothing
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pInsertTempToOutbox"
            clsOLE.BuildParameterList(strParamList, "inMessageID", "Number", 0, CStr(intMessageID))
            Try
                clsOLE.ExecSQLCommand(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            strSQL = "pInsertTempToOutbox"
            clsSQL.BuildParameterList(strParamList, "@inMessageID", "int", 0, CStr(intMessageID))
            Try
                clsSQL.ExecSQLCommand(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Returns the Name column from the first row of the first table that pGetGroup returns for
    ''' intID.
    ''' </summary>
    Public Function GetGroupByID(ByVal intID As Integer) As String
        Dim dsGroup As DataSet
        Dim drGroup As DataRow
        Dim strSQL As String = ""
        Dim strParamList(,) As String = Nothing
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetGroup"
            ' Here the ID is declared with the type name Autonumber, while other Access calls in
            ' this class pass IDs as Number.
            clsOLE.BuildParameterList(strParamList, "inID", "Autonumber", 0, CStr(intID))
            dsGroup = clsOLE.GetDataSet(strSQL, strParamList, Nothing)
            ' In the Access branch, a missing table or row raises an exception that is caught and
            ' turned into an empty string. Callers of this branch can test for "" to detect an
            ' unknown ID.
            Try
                drGroup = dsGroup.Tables(0).Rows(0)
                GetGroupByID = drGroup.Item("Name").ToString
            Catch
                GetGroupByID = ""
            End Try
        Else
            strSQL = "pGetGroup"
            clsSQL.BuildParameterList(strParamList, "@inID", "int", 0, CStr(intID))
            dsGroup = clsSQL.GetDataSet(strSQL, strParamList, Nothing)
            ' In this branch intID must exist. Otherwise Rows(0) throws, and the exception reaches
            ' the caller.
            drGroup = dsGroup.Tables(0).Rows(0)
            GetGroupByID = drGroup.Item("Name").ToString
        End If
    End Function

    ''' <summary>
    ''' Runs pGetCampaignStats for one campaign and returns the resulting DataSet unchanged.
    ''' </summary>
    Public Function rptGetCampaignStats(intCampaignID As Integer) As DataSet
        Dim strSQL As String = "", dsCamp As DataSet
        Dim strParamList(,) As String = Nothing
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetCampaignStats"
            clsOLE.BuildParameterList(strParamList, "inCampaignID", "Number", 0, CStr(intCampaignID))
            Try
                dsCamp = clsOLE.GetDataSet(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
                ' Exit Function leaves the implicit function result unset, so the caller receives
                ' Nothing after the message. blnDatasetIsEmpty treats that Nothing as empty.
                Exit Function
            End Try
        Else 'SQL
            strSQL = "pGetCampaignStats"
            clsSQL.BuildParameterList(strParamList, "@inCampaignID", "int", 0, CStr(intCampaignID))
            Try
                dsCamp = clsSQL.GetDataSet(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        End If
        Return dsCamp
    End Function

    ''' <summary>
    ''' Fetches bounce-back rows for campaign intCID through pGetBounceBacks. The error handling
    ''' matches rptGetCampaignStats: show the message, then return Nothing.
    ''' </summary>
    Public Function rptGetBounceBacks(ByVal intCID As Integer) As DataSet
        Dim strSQL As String = "", dsBB As DataSet
        Dim strParamList(,) As String = Nothing
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetBounceBacks"
            clsOLE.BuildParameterList(strParamList, "inCampaginID", "Number", 0, CStr(intCID))
            Try
                dsBB = clsOLE.GetDataSet(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        Else
            strSQL = "pGetBounceBacks"
            clsSQL.BuildParameterList(strParamList, "@inCampaginID", "int", 0, CStr(intCID))
            Try
                dsBB = clsSQL.GetDataSet(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        End If
        Return dsBB
    End Function

    ''' <summary>
    ''' Fetches unsubscribe rows for campaign intCID through pGetUnsubscribers, and returns Nothing
    ''' after any error it shows.
    ''' </summary>
    Public Function rptGetUnbsubscribes(ByVal intCID As Integer) As DataSet
        Dim strSQL As String = "", dsUnsubs As DataSet
        Dim strParamList(,) As String = Nothing
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetUnsubscribers"
            clsOLE.BuildParameterList(strParamList, "inCampaignID", "Number", 0, CStr(intCID))
            Try
                dsUnsubs = clsOLE.GetDataSet(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        Else
            strSQL = "pGetUnsubscribers"
            clsSQL.BuildParameterList(strParamList, "@inCampaignID", "int", 0, CStr(intCID))
            Try
                dsUnsubs = clsSQL.GetDataSet(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        End If
        Return dsUnsubs
    End Function


    ''' <summary>
    ''' Returns the email, open date and open count for campaign intCID, or Nothing after an error
    ''' it shows.
    ''' </summary>
    Public Function rptGetOpens(ByVal intCID As Integer) As DataSet
        Dim strSQL As String = "", dsOpens As DataSet
        Dim strParamList(,) As String = Nothing
        If clsVersionInfo.AccessDB Then
            ' The Access branch runs an inline SELECT instead of a saved procedure. It keeps only
            ' rows for this campaign where Opened is True and Email is not empty. A Null Email
            ' also fails the <> test, so those rows are dropped as well.
            strSQL = "SELECT Email,OpenDate, NumOpens FROM CampaignResult WHERE CampaignID = @inCampaignID AND Opened=True AND Email <> ''"
            clsOLE.BuildParameterList(strParamList, "@inCampaignID", "Number", 0, CStr(intCID))
            Try
                dsOpens = clsOLE.GetDataSet(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        Else
            strSQL = "pGetUnsubscribers"
            clsSQL.BuildParameterList(strParamList, "@inCampaignID", "int", 0, CStr(intCID))
            Try
                dsOpens = clsSQL.GetDataSet(strSQL, strParamList, Nothing)
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Function
            End Try
        End If
        Return dsOpens
    End Function

End Class
End Namespace
