' Reads and writes mailing-list data: contacts, per-group bounce and unsubscribe statistics,
' templates and the mail settings record. Most methods choose one of two paths from
' clsVersionInfo.AccessDB. The clsOLE path runs stored queries as "EXECUTE name" with unprefixed
' parameter names and types such as Yes/No and Memo. The clsSQL path passes the bare procedure
' name with @-prefixed names and types such as nvarchar and bit. Parameters are collected by
' repeated BuildParameterList calls on a ByRef array and then handed to GetDataSet or
' ExecSQLCommand, and single-row lookups return 0 or Nothing when no first row comes back.
Imports System.IO
Imports Chilkat
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Drawing.Drawing2D

Imports System.Net.WebUtility

Namespace EMP

Partial Public Class Database

    ''' <summary>
    ''' Records one group-statistics row for each group an address belongs to, flagged as an
    ''' unsubscribe when type is "S" or as a bounce when it is "B". For each address it first asks
    ''' pGetGroupOfEmail for the address's group rows, then calls pInsertGroupStat once per row with
    ''' that row's ID. Example: type "B" and an address mapped to groups 3 and 7 give two inserts,
    ''' inID 3 then 7, both with bounced True and unsubscribed False. The emails list is only read
    ''' and is not reassigned here.
    ''' </summary>
    Public Sub UpdateGroupStats(ByRef emails As ArrayList, ByRef type As String)
        Dim strSQL As String = True
        Dim strInsertSQL As String = ""

        Dim drEmail As DataRow
        Dim dsEmailGroupMapping As DataSet
        Dim strEmail As String
        Dim varParameterList As String(,) = Nothing
        Dim blnBounced As Boolean
        Dim blnUnsubscribed As Boolean
        Dim ex As Exception

        ' The lookup procedure name is the same for every address, so it is chosen once before the
        ' loop; the OLE path prefixes it with EXECUTE.
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetGroupOfEmail"
        Else
            strSQL = "pGetGroupOfEmail"
        End If

        For Each strEmail In emails

            ' Cleared for each address so this address's parameter goes into a fresh list and the
            ' group rows of the previous address are dropped.
            varParameterList = Nothing
            dsEmailGroupMapping = Nothing
            drEmail = Nothing

            If clsVersionInfo.AccessDB Then
                clsOLE.BuildParameterList(varParameterList, "inEmail", "Text", 0, strEmail)
                dsEmailGroupMapping = clsOLE.GetDataSet(strSQL, varParameterList, Nothing)
            Else
                clsSQL.BuildParameterList(varParameterList, "@inEmail", "nvarchar", 0, strEmail)
                dsEmailGroupMapping = clsSQL.GetDataSet(strSQL, varParameterList, Nothing)
            End If


            ' Reading row 0 only checks that the address maps to at least one group. If the result
            ' is empty or unreadable, this address is skipped and the loop moves on to the next
            ' address in the list.
            Try
                drEmail = dsEmailGroupMapping.Tables(0).Rows(0)
            Catch ex
                Continue For
            End Try

            ' Only "S" and "B" set the flags, and each sets exactly one of the pair, so each
            ' inserted row is either an unsubscribe or a bounce.
            Select Case type
                Case "S"
                    blnUnsubscribed = True
                    blnBounced = False
                Case "B"
                    blnBounced = True
                    blnUnsubscribed = False
            End Select

            If clsVersionInfo.AccessDB Then
                strInsertSQL = "EXECUTE pInsertGroupStat"
            Else
                strInsertSQL = "pInsertGroupStat"
            End If


            ' Inserts run over every row of the first result table; the loop reuses drEmail, which
            ' held row 0 from the check above, as its iteration variable.
            If clsVersionInfo.AccessDB Then

                For Each drEmail In dsEmailGroupMapping.Tables(0).Rows
                    ' Reset for each group row so each pInsertGroupStat call gets only its own
                    ' five parameters, in the order built below.
                    varParameterList = Nothing
                    clsOLE.BuildParameterList(varParameterList, "inID", "Number", 0, drEmail("ID"))
                    clsOLE.BuildParameterList(varParameterList, "inEmail", "Text", 0, strEmail)
                    clsOLE.BuildParameterList(varParameterList, "inBounced", "Yes/No", 0, blnBounced)
                    clsOLE.BuildParameterList(varParameterList, "inUnsubscribed", "Yes/No", 0, blnUnsubscribed)
                    ' Now is read at each call, so the rows written for one address can carry
                    ' slightly different timestamps.
                    clsOLE.BuildParameterList(varParameterList, "dtDate", "Date/Time", 0, Now)
                    ' A failed insert is shown in a message box and the loop goes on with the next
                    ' group row and then the next address, so one failing row does not stop the
                    ' batch.
                    Try
                        clsOLE.ExecSQLCommand(strInsertSQL, varParameterList, Nothing)
                    Catch ex
                        MsgBox(ex.Message)
                    End Try
                Next
            Else

                ' Same per-row insert as the OLE branch, with @-prefixed names and SQL types; the
                ' date parameter is named @indtDate on this path.
                For Each drEmail In dsEmailGroupMapping.Tables(0).Rows
                    varParameterList = Nothing
                    clsSQL.BuildParameterList(varParameterList, "@inID", "int", 0, drEmail("ID"))
                    clsSQL.BuildParameterList(varParameterList, "@inEmail", "nvarchar", 0, strEmail)
                    clsSQL.BuildParameterList(varParameterList, "@inBounced", "bit", 0, blnBounced)
                    clsSQL.BuildParameterList(varParameterList, "@inUnsubscribed", "bit", 0, blnUnsubscribed)
                    clsSQL.BuildParameterList(varParameterList, "@indtDate", "datetime", 0, Now)
                    Try
                        clsSQL.ExecSQLCommand(strInsertSQL, varParameterList, Nothing)
                    Catch ex
                        MsgBox(ex.Message)
                    End Try
                Next
            End If
        Next
        dsEmailGroupMapping = Nothing
    End Sub


    ''' <summary>
    ''' Returns the ID of the first contact pGetContactByAddr finds for the address, or 0 when the
    ''' lookup yields no table or no row. Only row 0 is read, so when several contacts share the
    ''' address the others are ignored; GetContactIDsByEmailAddress returns all of them.
    ''' </summary>
    Public Function GetContactIDByEmailAddress(ByVal strEmail As String) As Integer
        Dim drID As DataRow
        Dim dsID As DataSet
        Dim strBouncedAccounts As String = ""
        Dim varParameterList As String(,) = Nothing
        Dim intContactID As Integer = 0
        Dim ex As Exception

        If clsVersionInfo.AccessDB Then
            clsOLE.BuildParameterList(varParameterList, "inEmail", "Text", 0, strEmail)
            strBouncedAccounts = "EXECUTE pGetContactByAddr"
            dsID = clsOLE.GetDataSet(strBouncedAccounts, varParameterList, Nothing)
        Else
            strBouncedAccounts = "pGetContactByAddr"
            clsSQL.BuildParameterList(varParameterList, "@inEmail", "nvarchar", 255, strEmail)
            dsID = clsSQL.GetDataSet(strBouncedAccounts, varParameterList, Nothing)
        End If

        ' Any failure to reach row 0, including an empty result, ends here and returns the default
        ' 0.
        Try
            drID = dsID.Tables(0).Rows(0)
        Catch ex
            dsID = Nothing
            Return intContactID
        End Try
        ' The ID column is converted to Integer implicitly, so a null or non-numeric value here
        ' throws instead of returning 0.
        intContactID = drID("ID")


        dsID = Nothing
        Return intContactID

    End Function

    ''' <summary>
    ''' Collects the ID column of every row pGetContactByAddr returns, in result order; an address
    ''' with no contacts gives an empty list. There is no Try around the table access, so a result
    ''' with no tables makes Tables(0) throw to the caller.
    ''' </summary>
    Public Function GetContactIDsByEmailAddress(ByVal strEmail As String) As ArrayList
        Dim drID As DataRow
        Dim dsID As DataSet
        Dim strBouncedAccounts As String = ""
        Dim varParameterList As String(,) = Nothing
        Dim arIDs As New ArrayList()

        If clsVersionInfo.AccessDB Then
            clsOLE.BuildParameterList(varParameterList, "inEmail", "Text", 0, strEmail)
            strBouncedAccounts = "EXECUTE pGetContactByAddr"
            dsID = clsOLE.GetDataSet(strBouncedAccounts, varParameterList, Nothing)
        Else
            strBouncedAccounts = "pGetContactByAddr"
            clsSQL.BuildParameterList(varParameterList, "@inEmail", "nvarchar", 255, strEmail)
            dsID = clsSQL.GetDataSet(strBouncedAccounts, varParameterList, Nothing)
        End If

        For Each drID In dsID.Tables(0).Rows
            arIDs.Add(drID("ID"))
        Next
        dsID = Nothing
        Return arIDs

    End Function

    ''' <summary>
    ''' Sets Subscribed to false for every contact whose Email equals the address, using plain text
    ''' SQL rather than a stored procedure. The address is embedded after each single quote is
    ''' doubled, so an address like a'b@c becomes 'a''b@c' inside the literal. The false token
    ''' differs by path: False for OLE and 0 for SQL, which runs the statement through
    ''' ExecTextCommand.
    ''' </summary>
    Public Sub UnsubscribeByEmail(ByVal strEmail As String)

        Dim strSql As String = "UPDATE Contacts SET Contacts.Subscribed = #strFalse# WHERE Contacts.Email='#strEmail#';"
        strSql = strSql.Replace("#strEmail#", Replace(strEmail, "'", "''"))

        If clsVersionInfo.AccessDB Then
            strSql = strSql.Replace("#strFalse#", "False")
            clsOLE.ExecSQLCommand(strSql, Nothing, Nothing)
        Else
            strSql = strSql.Replace("#strFalse#", "0")
            clsSQL.ExecTextCommand(strSql, Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Returns the Templates rows with Path, Name and ProMailURL, ordered by OrderNum.
    ''' </summary>
    Public Function GetTemplates() As DataSet
        Dim strSql As String = "SELECT Path, Name, ProMailURL FROM Templates ORDER BY OrderNum"
        Dim ds As DataSet = Nothing
        If clsVersionInfo.AccessDB Then
            ds = clsOLE.GetDataSet(strSql, Nothing, Nothing)
        Else

        End If
        Return ds
    End Function


    ''' <summary>
    ''' Adds one Templates row through a parameterized INSERT; the parameters are built in the same
    ''' order as the VALUES list.
    ''' </summary>
    Public Sub SaveTempate(ByVal strPath As String, ByVal strName As String, ByVal strURL As String, ByVal intOrderNum As Integer)
        Dim ds As DataSet = Nothing
        Dim strSql As String = "INSERT INTO Templates( Path, Name, ProMailURL,OrderNum) VALUES (@inPath, @inName, @inProMailURL, @inOrderNum)"
        Dim varParameterList As String(,) = Nothing


        If clsVersionInfo.AccessDB Then
            clsOLE.BuildParameterList(varParameterList, "@inPath", "Text", 0, strPath)
            clsOLE.BuildParameterList(varParameterList, "@inName", "Text", 0, strName)
            clsOLE.BuildParameterList(varParameterList, "@inProMailURL", "Text", 0, strURL)
            clsOLE.BuildParameterList(varParameterList, "@inOrderNum", "Number", 0, intOrderNum)
            clsOLE.ExecSQLCommand(strSql, varParameterList, Nothing)
        Else
        End If
    End Sub
    ''' <summary>
    ''' Sets the subscribed flag of one contact by ID through pMarkContact. On both paths the
    ''' subscribed parameter is built before the ID, so the procedure receives them in that order.
    ''' </summary>
    Public Sub MarkContact(ByVal intContactID As Integer, ByVal Subscribed As Boolean)
        Dim varParameterList As String(,) = Nothing
        Dim strSql As String = ""


        If clsVersionInfo.AccessDB Then
            strSql = "EXECUTE pMarkContact"
            varParameterList = Nothing
            clsOLE.BuildParameterList(varParameterList, "inSubscribed", "Yes/No", 0, Subscribed)
            clsOLE.BuildParameterList(varParameterList, "inID", "Number", 0, intContactID)
            clsOLE.ExecSQLCommand(strSql, varParameterList, Nothing)
        Else
            strSql = "pMarkContact"
            varParameterList = Nothing
            clsSQL.BuildParameterList(varParameterList, "@inSubscribed", "bit", 0, Subscribed)
            clsSQL.BuildParameterList(varParameterList, "@inID", "int", 0, intContactID)
            clsSQL.ExecSQLCommand(strSql, varParameterList, Nothing)
        End If


    End Sub

    ''' <summary>
    ''' Inserts a new contact when its ID is -1 and otherwise updates the row with that ID. All
    ''' field parameters are built first and the ID is appended last only for the update, so
    ''' pUpdateContact gets the insert's list plus a trailing ID. Example: a Contact whose ID is -1
    ''' runs pInsertContact; one loaded by Getcontact keeps its stored ID and runs pUpdateContact.
    ''' </summary>
    Public Sub SaveContact(ByVal clsContact As Contact)
        Dim varParameterList As String(,) = Nothing

        Dim strSql As String = ""
        If clsVersionInfo.AccessDB Then
            clsOLE.BuildParameterList(varParameterList, "inGroupID", "Number", 0, clsContact.GroupID)
            clsOLE.BuildParameterList(varParameterList, "inEmail", "Text", 0, clsContact.Email)
            clsOLE.BuildParameterList(varParameterList, "inFirstName", "Text", 0, clsContact.FirstName)
            clsOLE.BuildParameterList(varParameterList, "inLastName", "Text", 0, clsContact.LastName)
            clsOLE.BuildParameterList(varParameterList, "inJobTitle", "Text", 0, clsContact.JobTitle)
            clsOLE.BuildParameterList(varParameterList, "inCompany", "Text", 0, clsContact.Company)
            clsOLE.BuildParameterList(varParameterList, "inAddress", "Text", 0, clsContact.Address)
            clsOLE.BuildParameterList(varParameterList, "inCity", "Text", 0, clsContact.City)
            clsOLE.BuildParameterList(varParameterList, "inState", "Text", 0, clsContact.State)
            clsOLE.BuildParameterList(varParameterList, "inZipPostal", "Text", 0, clsContact.ZipPostal)
            clsOLE.BuildParameterList(varParameterList, "inCountry", "Text", 0, clsContact.Country)
            clsOLE.BuildParameterList(varParameterList, "inPhone", "Text", 0, clsContact.Phone)
            clsOLE.BuildParameterList(varParameterList, "inFax", "Text", 0, clsContact.Fax)
            clsOLE.BuildParameterList(varParameterList, "inCustom1", "Text", 0, clsContact.Custom1)
            clsOLE.BuildParameterList(varParameterList, "inCustom2", "Text", 0, clsContact.Custom2)
            clsOLE.BuildParameterList(varParameterList, "inCustom3", "Text", 0, clsContact.Custom3)
            clsOLE.BuildParameterList(varParameterList, "inCustom4", "Text", 0, clsContact.Custom4)
            clsOLE.BuildParameterList(varParameterList, "inCustom5", "Text", 0, clsContact.Custom5)
            clsOLE.BuildParameterList(varParameterList, "inSubscribed", "Yes/No", 0, clsContact.Subscribed)
            clsOLE.BuildParameterList(varParameterList, "inNotes", "Memo", 0, clsContact.Notes)
            clsOLE.BuildParameterList(varParameterList, "inSubscribeDate", "Date/Time", 0, clsContact.SubscribeDate)


            If clsContact.ID = -1 Then
                strSql = "EXECUTE pInsertContact"
                clsOLE.ExecSQLCommand(strSql, varParameterList, Nothing)
            Else
                strSql = "EXECUTE pUpdateContact"
                ' Appended after the subscribe date so the ID is the last parameter of the update
                ' call.
                clsOLE.BuildParameterList(varParameterList, "inID", "Autonumber", 0, clsContact.ID)
                clsOLE.ExecSQLCommand(strSql, varParameterList, Nothing)
            End If

        Else

            ' The SQL path builds the same fields with @-prefixed names, except for the subscribe
            ' date, which is not built on this path.
            clsSQL.BuildParameterList(varParameterList, "@inGroupID", "int", 0, clsContact.GroupID)
            clsSQL.BuildParameterList(varParameterList, "@inEmail", "nvarchar", 0, clsContact.Email)
            clsSQL.BuildParameterList(varParameterList, "@inFirstName", "nvarchar", 0, clsContact.FirstName)
            clsSQL.BuildParameterList(varParameterList, "@inLastName", "nvarchar", 0, clsContact.LastName)
            clsSQL.BuildParameterList(varParameterList, "@inJobTitle", "nvarchar", 0, clsContact.JobTitle)
            clsSQL.BuildParameterList(varParameterList, "@inCompany", "nvarchar", 0, clsContact.Company)
            clsSQL.BuildParameterList(varParameterList, "@inAddress", "nvarchar", 0, clsContact.Address)
            clsSQL.BuildParameterList(varParameterList, "@inCity", "nvarchar", 0, clsContact.City)
            clsSQL.BuildParameterList(varParameterList, "@inState", "nvarchar", 0, clsContact.State)
            clsSQL.BuildParameterList(varParameterList, "@inZipPostal", "nvarchar", 0, clsContact.ZipPostal)
            clsSQL.BuildParameterList(varParameterList, "@inCountry", "nvarchar", 0, clsContact.Country)
            clsSQL.BuildParameterList(varParameterList, "@inPhone", "nvarchar", 0, clsContact.Phone)
            clsSQL.BuildParameterList(varParameterList, "@inFax", "nvarchar", 0, clsContact.Fax)
            clsSQL.BuildParameterList(varParameterList, "@inCustom1", "nvarchar", 0, clsContact.Custom1)
            clsSQL.BuildParameterList(varParameterList, "@inCustom2", "nvarchar", 0, clsContact.Custom2)
            clsSQL.BuildParameterList(varParameterList, "@inCustom3", "nvarchar", 0, clsContact.Custom3)
            clsSQL.BuildParameterList(varParameterList, "@inCustom4", "nvarchar", 0, clsContact.Custom4)
            clsSQL.BuildParameterList(varParameterList, "@inCustom5", "nvarchar", 0, clsContact.Custom5)
            clsSQL.BuildParameterList(varParameterList, "@inSubscribed", "bit", 0, clsContact.Subscribed)
            clsSQL.BuildParameterList(varParameterList, "@inNotes", "ntext", 0, clsContact.Notes)


            If clsContact.ID = -1 Then
                strSql = "pInsertContact"
                clsSQL.ExecSQLCommand(strSql, varParameterList, Nothing)
            Else
                strSql = "pUpdateContact"
                clsSQL.BuildParameterList(varParameterList, "@inID", "int", 0, clsContact.ID)
                clsSQL.ExecSQLCommand(strSql, varParameterList, Nothing)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Loads one contact by ID through pGetContact and copies the columns of the first row into a
    ''' new Contact, returning Nothing when no row comes back. The ID is taken from the argument,
    ''' not from the row. Text columns go through ToString, so null values become empty strings.
    ''' </summary>
    Public Function Getcontact(ByVal intContactID As Integer) As Contact
        Dim dsContacts As DataSet
        Dim varParameterList As String(,) = Nothing
        Dim strSql As String = ""
        Dim clsCcontact As New Contact
        Dim drContactDetail As DataRow
        Dim ex As Exception

        If clsVersionInfo.AccessDB Then
            strSql = "EXECUTE pGetContact"
            clsOLE.BuildParameterList(varParameterList, "inContactID", "Number", 0, intContactID)
            dsContacts = clsOLE.GetDataSet(strSql, varParameterList, Nothing)
        Else

            strSql = "pGetContact"
            clsSQL.BuildParameterList(varParameterList, "@inContactID", "int", 0, intContactID)
            dsContacts = clsSQL.GetDataSet(strSql, varParameterList, Nothing)
        End If

        Try
            drContactDetail = dsContacts.Tables(0).Rows(0)
        Catch ex
            dsContacts = Nothing
            Return Nothing
        End Try

        clsCcontact.ID = intContactID
        clsCcontact.City = drContactDetail("City").ToString
        clsCcontact.Company = drContactDetail("Company").ToString
        clsCcontact.Country = drContactDetail("Country").ToString
        clsCcontact.Custom1 = drContactDetail("Custom1").ToString
        clsCcontact.Custom2 = drContactDetail("Custom2").ToString
        clsCcontact.Custom3 = drContactDetail("Custom3").ToString
        clsCcontact.Custom4 = drContactDetail("Custom4").ToString
        clsCcontact.Custom5 = drContactDetail("Custom5").ToString
        clsCcontact.Email = drContactDetail("Email").ToString
        clsCcontact.FirstName = drContactDetail("FirstName").ToString
        clsCcontact.JobTitle = drContactDetail("JobTitle").ToString
        clsCcontact.LastName = drContactDetail("LastName").ToString
        clsCcontact.Fax = drContactDetail("Fax").ToString
        clsCcontact.Address = drContactDetail("Address").ToString
        clsCcontact.Phone = drContactDetail("Phone").ToString
        clsCcontact.State = drContactDetail("State").ToString
        clsCcontact.ZipPostal = drContactDetail("ZipPostal").ToString
        ' Assigned without ToString and so relies on implicit conversion of the stored flag; a
        ' null value here throws.
        clsCcontact.Subscribed = drContactDetail("Subscribed")
        clsCcontact.Notes = drContactDetail("Notes").ToString
        ' Guarded on its own so a null or unconvertible date leaves SubscribeDate at the Contact
        ' default and the contact is still returned.
        Try
            clsCcontact.SubscribeDate = drContactDetail("SubscribeDate")
        Catch

        End Try

        dsContacts = Nothing
        Return clsCcontact
    End Function

    ''' <summary>
    ''' Builds a Contact from a row the caller already holds and returns Nothing for a missing row.
    ''' Unlike the ID overload, it reads ID from the row and does not read Notes or SubscribeDate,
    ''' so those keep their Contact defaults.
    ''' </summary>
    Public Function Getcontact(ByRef dr As DataRow) As Contact

        If dr Is Nothing Then
            Return Nothing
        End If

        Dim clsCcontact As New Contact

        clsCcontact.ID = dr("ID")
        clsCcontact.City = dr("City").ToString
        clsCcontact.Company = dr("Company").ToString
        clsCcontact.Country = dr("Country").ToString
        clsCcontact.Custom1 = dr("Custom1").ToString
        clsCcontact.Custom2 = dr("Custom2").ToString
        clsCcontact.Custom3 = dr("Custom3").ToString
        clsCcontact.Custom4 = dr("Custom4").ToString
        clsCcontact.Custom5 = dr("Custom5").ToString
        clsCcontact.Email = dr("Email").ToString
        clsCcontact.FirstName = dr("FirstName").ToString
        clsCcontact.JobTitle = dr("JobTitle").ToString
        clsCcontact.LastName = dr("LastName").ToString
        clsCcontact.Fax = dr("Fax").ToString
        clsCcontact.Address = dr("Address").ToString
        clsCcontact.Phone = dr("Phone").ToString
        clsCcontact.State = dr("State").ToString
        clsCcontact.ZipPostal = dr("ZipPostal").ToString
        clsCcontact.Subscribed = dr("Subscribed")

        Return clsCcontact
    End Function


    ''' <summary>
    ''' Runs the same pGetContact lookup as the first overload but returns the dataset unchanged, so
    ''' the caller must handle a missing or empty table itself.
    ''' </summary>
    Public Function Getcontact(ByVal intContactID As Integer, ByVal blnDSOnly As Boolean) As DataSet
        Dim dsContacts As DataSet
        Dim varParameterList As String(,) = Nothing
        Dim strSql As String = ""
        Dim clsCcontact As New Contact()


        If clsVersionInfo.AccessDB Then
            strSql = "EXECUTE pGetContact"
            clsOLE.BuildParameterList(varParameterList, "inContactID", "Number", 0, intContactID)
            dsContacts = clsOLE.GetDataSet(strSql, varParameterList, Nothing)
        Else
            strSql = "pGetContact"
            clsSQL.BuildParameterList(varParameterList, "@inContactID", "int", 0, intContactID)
            dsContacts = clsSQL.GetDataSet(strSql, varParameterList, Nothing)

        End If

        Return dsContacts
    End Function


    ''' <summary>
    ''' Reads the settings record from pGetSettings into a Settings object, or returns Nothing when
    ''' blnDatasetIsEmpty reports no data. Only row 0 is used.
    ''' </summary>
    Public Function GetSettings() As Settings


        Dim clsSettings As New Settings()
        Dim strSQL As String = ""
        Dim dsSettings As DataSet
        Dim drSettings As DataRow
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetSettings"
            dsSettings = clsOLE.GetDataSet(strSQL, Nothing, Nothing)
        Else
            strSQL = "pGetSettings"
            dsSettings = clsSQL.GetDataSet(strSQL, Nothing, Nothing)
        End If

        If blnDatasetIsEmpty(dsSettings) Then
            Return Nothing
        End If

        drSettings = dsSettings.Tables(0).Rows(0)

        ' Text-like columns go through ToString, which turns a null into an empty string. Flag
        ' columns such as POPBeforeSMTP and SMTPAuthRequired are assigned directly and depend on
        ' implicit conversion, so a null in any of them throws.
        clsSettings.SettingsID = drSettings("SettingsID").ToString
        clsSettings.POP3Server = drSettings("POP3Server").ToString
        clsSettings.PopPort = drSettings("PopPort").ToString
        clsSettings.POPBeforeSMTP = drSettings("POPBeforeSMTP")
        clsSettings.PopPassword = drSettings("PopPassword").ToString
        clsSettings.PopUserName = drSettings("PopUserName").ToString

        clsSettings.ReturnPath = drSettings("ReturnPath").ToString
        clsSettings.SenderEmail = drSettings("SenderEmail").ToString
        clsSettings.SenderName = drSettings("SenderName").ToString

        clsSettings.SMTPAuthRequired = drSettings("SMTPAuthRequired")
        clsSettings.SMTPPassword = drSettings("SMTPPassword").ToString
        clsSettings.SMTPPlain = drSettings("SMTPPlain")
        clsSettings.SMTPServer = drSettings("SMTPServer").ToString
        clsSettings.SMTPPort = drSettings("SMTPPort").ToString
        clsSettings.SMTPUserName = drSettings("SMTPUserName").ToString

        clsSettings.SMTPTimeout = drSettings("SMTPTimeout").ToString

        clsSettings.UnsubscribeWords = drSettings("UnsubscribeWords").ToString
        clsSettings.BouceBackWords = drSettings("BouceBackWords").ToString
        clsSettings.UnsubscribeWeb = drSettings("UnsubscribeWeb")
        clsSettings.UnsubscribeMail = drSettings("UnsubscribeMail")
        clsSettings.SubscribeMail = drSettings("SubscribeMail")
        clsSettings.SubscribeWords = drSettings("SubscribeWords").ToString

        ' The three SSL and TLS flags are also assigned directly, so the same non-null requirement
        ' applies to them.
        clsSettings.SMTPSSL = drSettings("SMTPSSL")
        clsSettings.POPSSL = drSettings("POPSSL")
        clsSettings.SMTPTLS = drSettings("SMTPTLS")

        Return clsSettings
    End Function



End Class


End Namespace
