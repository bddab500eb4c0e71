' Wraps the application's data access behind one class that runs each request against one of two
' backends, chosen by the AccessDB flag of a VersionInfo instance: an OLE DB helper (UtilOLE) for
' an Access database or a SQL Server helper (UtilSQL). Most methods build either an "EXECUTE name"
' string for Access or a bare stored procedure name for SQL Server, add parameters through the
' helper's BuildParameterList with backend-specific names and types, and pass them to GetDataSet
' or ExecSQLCommand. A few methods build inline SQL instead, filling #token# placeholders by
' string replacement; on SQL Server that text goes through GetDataSetFromText or ExecTextCommand
' rather than the procedure calls. The constructor creates only the helper that matches the flag
' and leaves the other as Nothing. Every later branch re-reads the same flag, so it must not
' change between construction and use, and methods that call one helper without checking the flag
' work only when that backend is active.
Imports System.Windows.Forms
Imports System.Data
Imports DevComponents.DotNetBar
Imports System.Text.RegularExpressions
Imports Chilkat
Imports System.Web.HttpUtility


Namespace EMP
Partial Public Class Database
    ''' <summary>
    ''' Created only when the AccessDB flag is set; otherwise Nothing, so any call through it needs
    ''' the Access backend.
    ''' </summary>
    Private clsOLE As UtilOLE
    ''' <summary>
    ''' Created only when the AccessDB flag is clear; otherwise Nothing.
    ''' </summary>
    Private clsSQL As UtilSQL
    ''' <summary>
    ''' The AccessDB flag read from this instance decides which helper every method uses, and the
    ''' CampaignScheduler flag gates GetScheduledCampaigns.
    ''' </summary>
    Private clsVersionInfo As New VersionInfo

    ''' <summary>
    ''' Builds exactly one helper and sets the other to Nothing, so later calls that pick a helper
    ''' by the same flag never reach the null one.
    ''' </summary>
    Public Sub New()

        If clsVersionInfo.AccessDB Then
            clsOLE = New UtilOLE
            clsSQL = Nothing
        Else
            clsSQL = New UtilSQL
            clsOLE = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Forwards to whichever helper is active, so the setting lives in that helper rather than in
    ''' this class.
    ''' </summary>
    Public Property BatchMode() As Boolean
        Set(ByVal Value As Boolean)
            If clsVersionInfo.AccessDB Then
                clsOLE.BatchMode = Value
            Else
                clsSQL.BatchMode = Value
            End If
        End Set
        Get
            If clsVersionInfo.AccessDB Then
                Return clsOLE.BatchMode
            Else
                Return clsSQL.BatchMode
            End If
        End Get
    End Property
    ''' <summary>
    ''' Reports the active helper's error count; a switch of backend would not carry the count
    ''' across.
    ''' </summary>
    Public ReadOnly Property ErrCount() As Integer
        Get
            If clsVersionInfo.AccessDB Then
                Return clsOLE.ErrCount
            Else
                Return clsSQL.ErrCount
            End If
        End Get
    End Property

    Public ReadOnly Property LastError() As String
        Get
            If clsVersionInfo.AccessDB Then
                Return clsOLE.LastError
            Else
                Return clsSQL.LastError
            End If
        End Get
    End Property
    ''' <summary>
    ''' Hands the message, stack trace and title to the active helper's own error log writer.
    ''' </summary>
    Public Sub WriteToErrorLog(ByVal msg As String, ByVal stkTrace As String, ByVal title As String)

        If clsVersionInfo.AccessDB Then
            clsOLE.WriteToErrorLog(msg, stkTrace, title)
        Else
            clsSQL.WriteToErrorLog(msg, stkTrace, title)
        End If

    End Sub
    ''' <summary>
    ''' Counts the connection as working when GetConnection returns without throwing, and turns any
    ''' exception into False. It always uses the SQL Server helper, so it needs that backend to be
    ''' active.
    ''' </summary>
    Public Function TestConnection() As Boolean
        Try
            Dim cnn As SqlClient.SqlConnection
            cnn = clsSQL.GetConnection
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' On Access, blnTop15 picks between the 15 newest campaigns and all of them, newest CampaignID
    ''' first, each joined to its status text. On SQL Server the flag is not used and pGetCampaigns
    ''' is called with no parameters.
    ''' </summary>
    Public Function GetCampaigns(ByVal blnTop15 As Boolean) As DataSet
        Dim strSQL As String = ""


        If clsVersionInfo.AccessDB Then
            If blnTop15 Then
                strSQL = "SELECT TOP 15 Campaign.*, CampaignStatus.StatusText FROM Campaign INNER JOIN CampaignStatus ON Campaign.Status = CampaignStatus.ID ORDER BY Campaign.CampaignID DESC;"
            Else
                strSQL = "SELECT Campaign.*, CampaignStatus.StatusText FROM Campaign INNER JOIN CampaignStatus ON Campaign.Status = CampaignStatus.ID ORDER BY Campaign.CampaignID DESC;"
            End If
            Return clsOLE.GetDataSet(strSQL, Nothing, Nothing)
        Else
            strSQL = "pGetCampaigns"
            Return clsSQL.GetDataSet(strSQL, Nothing, Nothing)
        End If

    End Function
    ''' <summary>
    ''' Only the Access backend queries anything; on SQL Server the method returns 0 without
    ''' touching the database.
    ''' </summary>
    Public Function GetContactCountForSummary(ByVal intGroupID As Integer) As Integer
        Dim strSQL As String = ""
        Dim myRow As DataRow
        Dim dsTmp As DataSet
        Dim pList(,) As String = Nothing
        Dim intTmp As Integer = 0

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetContactCount"
            clsOLE.BuildParameterList(pList, "inGroupID", "Number", clsOLE.Direction.knlParmInput, intGroupID)
            dsTmp = clsOLE.GetDataSet(strSQL, pList, Nothing)
            ' The count comes from the ContactCount column of the first row; an empty result
            ' leaves the default of 0.
            If Not blnDatasetIsEmpty(dsTmp) Then
                myRow = dsTmp.Tables(0).Rows(0)
                intTmp = myRow("ContactCount")
            End If
        End If

        Return intTmp
    End Function
    Public Function GetGroups() As DataSet
        Dim strSQL As String = ""

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetGroups"
            Return clsOLE.GetDataSet(strSQL, Nothing, Nothing)
        Else
            strSQL = "pGetGroups"
            Return clsSQL.GetDataSet(strSQL, Nothing, Nothing)
        End If

    End Function

    Public Function GetContacts(ByVal intGroupNum As Integer) As DataSet
        Dim strSQL As String = ""
        Dim pList(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strSQL = "SELECT Contacts.ID, Contacts.Email, Contacts.FirstName, Contacts.LastName, Contacts.JobTitle, Contacts.Company, Contacts.Address, Contacts.City, Contacts.State, Contacts.ZipPostal, Contacts.Country, Contacts.Phone, Contacts.Fax, Contacts.Custom1, Contacts.Custom2, Contacts.Custom3, Contacts.Custom4, Contacts.Custom5, Contacts.Subscribed, Contacts.GroupID, Groups.Name, Contacts.SubscribeDate, Contacts.Notes FROM Contacts INNER JOIN Groups ON Contacts.GroupID = Groups.ID WHERE Contacts.GroupID=" & intGroupNum.ToString & " ORDER BY Contacts.Email;"
            Return clsOLE.GetDataSet(strSQL, pList, Nothing)
        Else
            strSQL = "pGetContacts"
            clsSQL.BuildParameterList(pList, "@inGroupid", "int", 4, intGroupNum)
            Return clsSQL.GetDataSet(strSQL, pList, Nothing)
        End If

    End Function
    ''' <summary>
    ''' Counts subscribed contacts in every group linked to the saved message through
    ''' SavedMessageGroup.
    ''' </summary>
    Public Function GetContactCount(ByVal intMessageID As Integer, ByVal intCampaignID As Integer) As Integer
        Dim dsTmp As DataSet = Nothing
        Dim intCount As Integer = 0
        Dim strSQL As String = "SELECT COUNT (ID) AS ContactCount From SavedMessageGroup INNER JOIN Contacts ON Contacts.GroupID = SavedMessageGroup.GroupID WHERE SavedMessageGroup.MessageID = #MessageID# AND Contacts.Subscribed=#blnTrue#"
        strSQL = strSQL.Replace("#MessageID#", intMessageID.ToString)
        strSQL = strSQL.Replace("#CampaignID#", intCampaignID.ToString)

        ' The subscribed test differs by backend: Access compares against the literal True, while
        ' SQL Server compares the bit column against 1.
        If clsVersionInfo.AccessDB Then
            strSQL = strSQL.Replace("#blnTrue#", "True")
            dsTmp = clsOLE.GetDataSet(strSQL, Nothing, Nothing)
        Else
            strSQL = strSQL.Replace("#blnTrue#", "1")
            dsTmp = clsSQL.GetDataSetFromText(strSQL)
        End If
        ' Returns 0 when no data comes back, otherwise the ContactCount value of the first row.
        If Not blnDatasetIsEmpty(dsTmp) Then
            Dim myRow As DataRow = dsTmp.Tables(0).Rows(0)
            intCount = myRow("ContactCount")
        End If
        Return intCount
    End Function
    ''' <summary>
    ''' Builds the DELETE as inline text, so on SQL Server it runs through ExecTextCommand rather
    ''' than the stored procedure path.
    ''' </summary>
    Public Sub DeleteContactsInGroup(ByVal intGroupID As Integer)
        Dim strSQL As String = "DELETE FROM Contacts WHERE GroupID = " & intGroupID.ToString
        If clsVersionInfo.AccessDB Then
            clsOLE.ExecSQLCommand(strSQL, Nothing, Nothing)
        Else
            clsSQL.ExecTextCommand(strSQL, Nothing, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Pages through a message's subscribed recipients by key: rows come back in ascending ID
    ''' order, limited to 100, and only those with ID above intContactID. A caller starts with 0,
    ''' then passes the ID of the last row received; with 250 recipients the calls return 100, 100
    ''' and 50 rows, and the fourth returns Nothing.
    ''' </summary>
    Public Function Get100ContactsForCampaign(ByVal intMessageID As Integer, ByVal intCampaignID As Integer, ByVal intContactID As Integer) As DataSet
        Dim dsTmp As DataSet = Nothing
        Dim strSQL As String = "SELECT TOP 100 Contacts.ID, Contacts.Email, Contacts.FirstName, Contacts.LastName, Contacts.JobTitle, Contacts.Company, Contacts.Address, Contacts.City, Contacts.State, Contacts.ZipPostal, Contacts.Country, Contacts.Phone, Contacts.Fax, Contacts.Custom1, Contacts.Custom2, Contacts.Custom3, Contacts.Custom4, Contacts.Custom5, Contacts.Subscribed, Contacts.GroupID, Contacts.Notes, Contacts.SubscribeDate From SavedMessageGroup INNER JOIN Contacts ON Contacts.GroupID = SavedMessageGroup.GroupID WHERE SavedMessageGroup.MessageID = #MessageID# AND Contacts.Subscribed=#blnTrue# AND Contacts.ID > #ID# ORDER BY Contacts.ID"
        strSQL = strSQL.Replace("#MessageID#", intMessageID.ToString)
        strSQL = strSQL.Replace("#CampaignID#", intCampaignID.ToString)
        strSQL = strSQL.Replace("#ID#", intContactID.ToString)

        If clsVersionInfo.AccessDB Then
            strSQL = strSQL.Replace("#blnTrue#", "True")
            dsTmp = clsOLE.GetDataSet(strSQL, Nothing, Nothing)
        Else
            strSQL = strSQL.Replace("#blnTrue#", "1")
            dsTmp = clsSQL.GetDataSetFromText(strSQL)
        End If
        ' An empty result becomes Nothing, which is the caller's signal that the paging has
        ' finished.
        If blnDatasetIsEmpty(dsTmp) Then
            Return Nothing
        Else
            Return dsTmp
        End If
    End Function
    ''' <summary>
    ''' On Access both the campaign and the group go to pGetContactsForCampaign in that order; on
    ''' SQL Server only the group is passed, to the same pGetContacts procedure GetContacts uses.
    ''' </summary>
    Public Function GetContactsForCampaign(ByVal intGroupNum As Integer, ByVal intCampaignID As Integer) As DataSet
        Dim strSQL As String = ""
        Dim pList(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetContactsForCampaign"
            clsOLE.BuildParameterList(pList, "CampaignID", "Number", clsOLE.Direction.knlParmInput, intCampaignID)
            clsOLE.BuildParameterList(pList, "groupid", "Number", clsOLE.Direction.knlParmInput, intGroupNum)
            Return clsOLE.GetDataSet(strSQL, pList, Nothing)
        Else
            strSQL = "pGetContacts"
            clsSQL.BuildParameterList(pList, "@inGroupid", "int", 4, intGroupNum)
            Return clsSQL.GetDataSet(strSQL, pList, Nothing)
        End If

    End Function
    ''' <summary>
    ''' Both backends read the total from the column named count in the first row of the result and
    ''' return 0 when there is none.
    ''' </summary>
    Public Function GetContactsCount() As Integer
        Dim strSQL As String = ""
        Dim dsTmp As DataSet
        Dim myRow As DataRow
        Dim pList(,) As String = Nothing
        Dim intTmp As Integer = 0

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pCount"
            dsTmp = clsOLE.GetDataSet(strSQL, pList, Nothing)
            If Not blnDatasetIsEmpty(dsTmp) Then
                myRow = dsTmp.Tables(0).Rows(0)
                intTmp = myRow("count")
            End If
        Else
            strSQL = "pCount"
            dsTmp = clsSQL.GetDataSet(strSQL, pList, Nothing)
            If Not blnDatasetIsEmpty(dsTmp) Then
                myRow = dsTmp.Tables(0).Rows(0)
                intTmp = myRow("count")
            End If
        End If

        Return intTmp

    End Function
    ''' <summary>
    ''' Returns the SQL Server helper's command object for pGetContacts with no parameter list,
    ''' leaving execution to the caller; it needs the SQL Server backend.
    ''' </summary>
    Public Function GetContactsSQLCommand(ByVal intGroupNum As Integer) As SqlClient.SqlCommand
        Dim strSQL As String = ""

        strSQL = "pGetContacts"
        Return clsSQL.GetCommand(strSQL, Nothing)

    End Function
    ''' <summary>
    ''' Access counterpart of GetContactsSQLCommand, built through the OLE helper with an EXECUTE
    ''' string; it needs the Access backend.
    ''' </summary>
    Public Function GetContactsOLECommand(ByVal intGroupNum As Integer) As OleDb.OleDbCommand
        Dim strSQL As String = ""

        strSQL = "EXECUTE pGetContacts"
        Return clsOLE.GetCommand(strSQL, Nothing)

    End Function
    ''' <summary>
    ''' Filters a group's contacts by subscription state. On Access the flag goes first as a Yes/No
    ''' parameter; on SQL Server it goes as a bit parameter ahead of the group id.
    ''' </summary>
    Public Function GetContactsBySubscribed(ByVal intGroupNum As Integer, ByVal blnSubscribed As Boolean) As DataSet
        Dim strSQL As String = ""
        Dim pList(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetContactsBySubscribed"
            clsOLE.BuildParameterList(pList, "inSubscribed", "Yes/No", clsOLE.Direction.knlParmInput, blnSubscribed)
            clsOLE.BuildParameterList(pList, "groupid", "Autonumber", clsOLE.Direction.knlParmInput, intGroupNum)
            Return clsOLE.GetDataSet(strSQL, pList, Nothing)
        Else
            strSQL = "pGetContactsBySubscribed"
            clsSQL.BuildParameterList(pList, "@inSubscribed", "bit", 0, blnSubscribed)
            clsSQL.BuildParameterList(pList, "@inGroupid", "int", 4, intGroupNum)
            Return clsSQL.GetDataSet(strSQL, pList, Nothing)
        End If

    End Function
    ''' <summary>
    ''' Returns an unexecuted command for the outbox procedure on the SQL Server helper.
    ''' </summary>
    Public Function GetOutboxMessagesCommandSQL() As SqlClient.SqlCommand
        Dim strSQL As String = ""

        strSQL = "pGetOutboxMessages"
        Return clsSQL.GetCommand(strSQL, Nothing)

    End Function
    ''' <summary>
    ''' Returns an unexecuted command for the outbox procedure on the OLE helper.
    ''' </summary>
    Public Function GetOutboxMessagesCommandOLE() As OleDb.OleDbCommand
        Dim strSQL As String = ""

        strSQL = "EXECUTE pGetOutboxMessages"
        Return clsOLE.GetCommand(strSQL, Nothing)

    End Function
    ''' <summary>
    ''' intType selects the mailbox view: 0 is the outbox for display, 1 saved, 2 sent and 3 the
    ''' outbox procedure also used for the command methods.
    ''' </summary>
    Public Function GetMessages(ByVal intType As Integer) As DataSet
        Dim strSQL As String = True

        Select Case intType
            Case 0
                If clsVersionInfo.AccessDB Then
                    strSQL = "EXECUTE pGetOutboxMessagesToDisplay"
                Else
                    strSQL = "pGetOutboxMessagesToDisplay"
                End If
            Case 1
                If clsVersionInfo.AccessDB Then
                    strSQL = "EXECUTE pGetSaved"
                Else
                    strSQL = "pGetSaved"
                End If
            Case 2
                If clsVersionInfo.AccessDB Then
                    strSQL = "EXECUTE pGetSent"
                Else
                    strSQL = "pGetSent"
                End If

            Case 3
                If clsVersionInfo.AccessDB Then
                    strSQL = "EXECUTE pGetOutboxMessages"
                Else
                    strSQL = "pGetOutboxMessages"
                End If

        End Select

        ' The procedure name chosen above runs through the same GetDataSet path on the active
        ' backend, with no parameters.
        If clsVersionInfo.AccessDB Then
            Return clsOLE.GetDataSet(strSQL, Nothing, Nothing)
        Else
            Return clsSQL.GetDataSet(strSQL, Nothing, Nothing)
        End If

    End Function

    ''' <summary>
    ''' Removes one contact by ID through pDeleteContact on either backend.
    ''' </summary>
    Public Sub DeleteContact(ByVal intID As Integer)

        Dim pList(,) As String = Nothing
        Dim strSQL As String = ""

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pDeleteContact"
            clsOLE.BuildParameterList(pList, "inID", "Autonumber", clsOLE.Direction.knlParmInput, intID)
            clsOLE.ExecSQLCommand(strSQL, pList, Nothing)
        Else
            strSQL = "pDeleteContact"
            clsSQL.BuildParameterList(pList, "@inID", "int", 0, intID)
            clsSQL.ExecSQLCommand(strSQL, pList, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Accepts a comma-separated ID list and keeps only the parts that parse as integers, rewritten
    ''' from the parsed value. For example, " 3, x,007" becomes "3,7", so only digits and commas
    ''' reach the IN clause.
    ''' </summary>
    Public Sub DeleteContactsInBatch(ByVal strDelete As String)

        Dim pList(,) As String = Nothing
        Dim strSQL As String = ""

        Dim lstIDs As New List(Of String)
        If strDelete IsNot Nothing Then
            For Each strPart As String In strDelete.Split(","c)
                Dim intPart As Integer
                If Integer.TryParse(strPart.Trim, intPart) Then lstIDs.Add(intPart.ToString)
            Next
        End If
        strDelete = String.Join(",", lstIDs)

        ' The same inline DELETE is used on both backends; on SQL Server it goes through
        ' ExecTextCommand because it is plain text rather than a procedure name.
        If clsVersionInfo.AccessDB Then
            strSQL = "DELETE FROM Contacts WHERE ID IN (" & strDelete & ")"
            clsOLE.ExecSQLCommand(strSQL, pList, Nothing)
        Else
            strSQL = "DELETE FROM Contacts WHERE ID IN (" & strDelete & ")"
            clsSQL.ExecTextCommand(strSQL, pList, Nothing)
        End If

    End Sub
    ''' <summary>
    ''' Treats a group as having records only when the procedure returns at least one table whose
    ''' first table holds at least one row; a null data set or no tables also give False.
    ''' </summary>
    Public Function CheckGroupForRecords(ByVal intId As Integer) As Boolean
        Dim dsTmp As DataSet
        Dim pList(,) As String = Nothing
        Dim strSQL As String = ""

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pCheckGroupForRecords"
            clsOLE.BuildParameterList(pList, "inGroupID", "Autonumber", clsOLE.Direction.knlParmInput, intId)
            dsTmp = clsOLE.GetDataSet(strSQL, pList, Nothing)
        Else
            strSQL = "pCheckGroupForRecords"
            clsSQL.BuildParameterList(pList, "@inGroupID", "int", 4, intId)
            dsTmp = clsSQL.GetDataSet(strSQL, pList, Nothing)
        End If

        If dsTmp Is Nothing Then
            Return False
        Else
            If dsTmp.Tables.Count < 1 Then
                Return False
            ElseIf dsTmp.Tables(0).Rows.Count < 1 Then
                dsTmp = Nothing
                Return False
            Else
                dsTmp = Nothing
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' Deletes a group through pDeleteGroup; it does not itself remove the group's contacts, which
    ''' DeleteContactsInGroup handles separately.
    ''' </summary>
    Public Sub DeleteGroup(ByVal intID As Integer)

        Dim pList(,) As String = Nothing
        Dim strSQL As String = ""

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pDeleteGroup"
            clsOLE.BuildParameterList(pList, "inID", "Autonumber", clsOLE.Direction.knlParmInput, intID)
            clsOLE.ExecSQLCommand(strSQL, pList, Nothing)
        Else
            strSQL = "pDeleteGroup"
            clsSQL.BuildParameterList(pList, "@inID", "int", 4, intID)
            clsSQL.ExecSQLCommand(strSQL, pList, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Reassigns one contact to another group; the group parameter is added before the contact
    ''' parameter on both backends.
    ''' </summary>
    Public Sub MoveContact(ByVal intGroup As Integer, ByVal intContact As Integer)
        Dim pList(,) As String = Nothing
        Dim strSQL As String = ""
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pMoveContact"
            clsOLE.BuildParameterList(pList, "inGroupID", "Number", clsOLE.Direction.knlParmInput, intGroup)
            clsOLE.BuildParameterList(pList, "inContactID", "Number", clsOLE.Direction.knlParmInput, intContact)
            clsOLE.ExecSQLCommand(strSQL, pList, Nothing)
        Else
            strSQL = "pMoveContact"
            clsSQL.BuildParameterList(pList, "@inGroupID", "int", 4, intGroup)
            clsSQL.BuildParameterList(pList, "@inContactID", "int", 4, intContact)
            clsSQL.ExecSQLCommand(strSQL, pList, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Returns every contact whose email appears more than once across all groups, ordered by email
    ''' so that duplicates sit next to each other. It deletes nothing itself and always runs on the
    ''' OLE helper, so it needs the Access backend.
    ''' </summary>
    Public Function DeleteGlobalDupes() As DataSet
        Dim strSQL As String = "SELECT CONTACTS.ID, CONTACTS.GroupID, CONTACTS.Email, CONTACTS.FirstName, CONTACTS.LastName, CONTACTS.JobTitle, CONTACTS.Company, CONTACTS.Address, CONTACTS.City, CONTACTS.State, CONTACTS.ZipPostal, CONTACTS.Country, CONTACTS.Phone, CONTACTS.Fax FROM CONTACTS INNER JOIN (SELECT Contacts.Email, Count(Contacts.Email) AS CountOfEmail FROM Contacts GROUP BY Contacts.Email HAVING Count(Contacts.Email) > 1)  AS DUPES ON (CONTACTS.Email = DUPES.Email)  ORDER BY Contacts.Email;"
        Dim dsTmp As DataSet = Nothing
        Return clsOLE.GetDataSet(strSQL, Nothing, Nothing)
    End Function
    ''' <summary>
    ''' Returns what pCheckDupes yields for one group on the active backend; this method issues no
    ''' delete of its own.
    ''' </summary>
    Public Function DeleteDups(ByVal intGroup As Integer) As DataSet
        Dim strSQL As String = True
        Dim pList(,) As String = Nothing
        Dim dsTmp As DataSet = Nothing
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pCheckDupes"
            clsOLE.BuildParameterList(pList, "inGroupID", "Number", clsOLE.Direction.knlParmInput, intGroup)
            Return clsOLE.GetDataSet(strSQL, pList, Nothing)
        Else
            strSQL = "pCheckDupes"
            clsSQL.BuildParameterList(pList, "@inGroupID", "int", 4, intGroup)
            Return clsSQL.GetDataSet(strSQL, pList, Nothing)
        End If
    End Function
    ''' <summary>
    ''' intBoxNum picks the mailbox: 0 is the outbox, 1 saved and 2 sent. The return value is True
    ''' except for a saved message on SQL Server that belongs to a campaign.
    ''' </summary>
    Public Function DeleteMail(ByVal intBoxNum As Integer, ByVal intMsgNum As Integer) As Boolean
        Dim strSQL As String = True
        Dim pList(,) As String = Nothing
        Dim myRow As DataRow
        Dim dsTmp As DataSet
        Dim blnIsSaved As Boolean = False

        If clsVersionInfo.AccessDB Then

            ' Each case builds its own one-entry parameter list for the message ID before running
            ' the matching delete procedure.
            Select Case intBoxNum
                Case 0
                    pList = Nothing
                    strSQL = "EXECUTE pDeleteFromOutbox"
                    clsOLE.BuildParameterList(pList, "inMessageID", "Number", clsOLE.Direction.knlParmInput, intMsgNum)
                    clsOLE.ExecSQLCommand(strSQL, pList, Nothing)

                Case 1
                    strSQL = "EXECUTE pDeleteMessageFromSaved"
                    clsOLE.BuildParameterList(pList, "inMessageID", "Number", clsOLE.Direction.knlParmInput, intMsgNum)
                    clsOLE.ExecSQLCommand(strSQL, pList, Nothing)
                    Return True

                Case 2
                    pList = Nothing
                    strSQL = "EXECUTE pDeleteMessageFromSent"
                    clsOLE.BuildParameterList(pList, "inMessageID", "Number", clsOLE.Direction.knlParmInput, intMsgNum)
                    clsOLE.ExecSQLCommand(strSQL, pList, Nothing)
            End Select
        Else
            Select Case intBoxNum
                Case 0
                    pList = Nothing
                    strSQL = "pDeleteFromOutbox"
                    clsSQL.BuildParameterList(pList, "@inMessageID", "int", 4, intMsgNum)
                    clsSQL.ExecSQLCommand(strSQL, pList, Nothing)
                ' A saved message may be deleted only when pCheckIfInCampaign finds no campaign
                ' for it.
                Case 1
                    pList = Nothing
                    ' This parameter list is built once and reused for both the campaign check and
                    ' the delete that may follow.
                    clsSQL.BuildParameterList(pList, "@inMessageID", "int", 4, intMsgNum)
                    strSQL = "pCheckIfInCampaign"
                    dsTmp = clsSQL.GetDataSet(strSQL, pList, Nothing)
                    Dim intCampaignID As Integer
                    ' A missing table, missing row or unreadable CampaignID is treated as campaign
                    ' 0, meaning not in a campaign, so the delete goes ahead.
                    Try
                        myRow = dsTmp.Tables(0).Rows(0)
                        intCampaignID = myRow("CampaignID")
                    Catch ex As Exception
                        intCampaignID = 0
                    End Try
                    If intCampaignID = 0 Then
                        strSQL = "pDeleteMessageFromSaved"
                        clsSQL.ExecSQLCommand(strSQL, pList, Nothing)
                    Else
                        ' Refuses the delete and reports False when the message is still tied to a
                        ' campaign.
                        Return False
                    End If
                Case 2
                    pList = Nothing
                    strSQL = "pDeleteMessageFromSent"
                    clsSQL.BuildParameterList(pList, "@inMessageID", "int", 4, intMsgNum)
                    clsSQL.ExecSQLCommand(strSQL, pList, Nothing)
            End Select
        End If
        Return True
    End Function
    ''' <summary>
    ''' Runs caller-supplied SQL text as-is: directly through the OLE helper on Access, or on SQL
    ''' Server as an nvarchar parameter sized 4000 to the pExecSQL procedure.
    ''' </summary>
    Public Function DynamicSQL(ByVal strDynamic As String) As DataSet
        Dim strSQL As String = True
        Dim pList(,) As String = Nothing
        If clsVersionInfo.AccessDB Then
            strSQL = ""
            Return clsOLE.GetDataSet(strDynamic, Nothing, Nothing)
        Else
            strSQL = "pExecSQL"
            clsSQL.BuildParameterList(pList, "@strSQL", "nvarchar", 4000, strDynamic)
            Return clsSQL.GetDataSet(strSQL, pList, Nothing)
        End If
    End Function
    ''' <summary>
    ''' Removes a campaign and then its messages, reusing one parameter list that holds only the
    ''' campaign ID for both procedure calls on each backend.
    ''' </summary>
    Public Sub DeleteCampaign(ByVal intID As Integer)
        Dim pList(,) As String = Nothing
        Dim strSQL As String = True
        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pDeleteCamp"
            clsOLE.BuildParameterList(pList, "inCampaignID", "Number", clsOLE.Direction.knlParmInput, intID)
            clsOLE.ExecSQLCommand(strSQL, pList, Nothing)
            strSQL = "EXECUTE pDeleteCampMsgs"
            clsOLE.ExecSQLCommand(strSQL, pList, Nothing)
        Else
            strSQL = "pDeleteCamp"
            clsSQL.BuildParameterList(pList, "@inCampaignID", "int", 4, intID)
            clsSQL.ExecSQLCommand(strSQL, pList, Nothing)
            strSQL = "pDeleteCampMsgs"
            clsSQL.ExecSQLCommand(strSQL, pList, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Reports True when pCheckForScheduled returns any data, as judged by blnDatasetIsEmpty.
    ''' </summary>
    Public Function CheckForScheduled() As Boolean
        Dim dsTmp As DataSet
        If clsVersionInfo.AccessDB Then
            Dim strSQL As String
            strSQL = ""
            strSQL = "EXECUTE pCheckForScheduled"
            dsTmp = clsOLE.GetDataSet(strSQL, Nothing, Nothing)
            Return Not blnDatasetIsEmpty(dsTmp)
        Else
            Dim strSQL As String = ""
            strSQL = "pCheckForScheduled"
            dsTmp = clsSQL.GetDataSet(strSQL, Nothing, Nothing)
            Return Not blnDatasetIsEmpty(dsTmp)
        End If
    End Function
    ''' <summary>
    ''' Loads the schedule of one campaign through pGetCampaignSchedule, keyed by campaign ID.
    ''' </summary>
    Public Function GetSchedule(ByVal intCampaignID As Integer) As DataSet
        Dim strSQL As String = ""
        Dim pList(,) As String = Nothing

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetCampaignSchedule"
            clsOLE.BuildParameterList(pList, "inCampaignID", "Number", clsOLE.Direction.knlParmInput, intCampaignID)
            Return clsOLE.GetDataSet(strSQL, pList, Nothing)
        Else
            strSQL = "pGetCampaignSchedule"
            clsSQL.BuildParameterList(pList, "@inCampaignID", "int", 4, intCampaignID)
            Return clsSQL.GetDataSet(strSQL, pList, Nothing)
        End If

    End Function
    ''' <summary>
    ''' Returns Nothing when the CampaignScheduler flag is off, before any query runs, so callers
    ''' must handle a null data set.
    ''' </summary>
    Public Function GetScheduledCampaigns() As DataSet
        Dim strSQL As String = ""

        If Not clsVersionInfo.CampaignScheduler Then Return Nothing

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetScheduledCampaigns"
            Return clsOLE.GetDataSet(strSQL, Nothing, Nothing)
        Else
            strSQL = "pGetScheduledCampaigns"
            Return clsSQL.GetDataSet(strSQL, Nothing, Nothing)
        End If

    End Function
    ''' <summary>
    ''' Lists saved messages through pGetSavedList on the active backend, with no parameters.
    ''' </summary>
    Public Function GetSavedMessageList() As DataSet
        Dim strSQL As String = ""

        If clsVersionInfo.AccessDB Then
            strSQL = "EXECUTE pGetSavedList"
            Return clsOLE.GetDataSet(strSQL, Nothing, Nothing)
        Else
            strSQL = "pGetSavedList"
            Return clsSQL.GetDataSet(strSQL, Nothing, Nothing)
        End If

    End Function


End Class
End Namespace
