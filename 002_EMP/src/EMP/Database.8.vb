' Reads and writes the program's message, signature, customer and campaign-result records. Most
' methods choose a path on each call from clsVersionInfo.AccessDB: either "EXECUTE"-prefixed
' saved-query calls through clsOLE, or stored-procedure calls through clsSQL. Each method calls
' BuildParameterList once per parameter on a two-dimensional string array, which is set back to
' Nothing before each new command. It then hands that array with the command text to GetDataSet or
' ExecSQLCommand and maps the first result row onto a Message, Signature or Customer. Copying a
' saved or temporary message to the sent records tags the new row with a fresh GUID, reads it back
' by that GUID to learn its new ID, and then copies each group link to that ID.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Emp.Util
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports Microsoft.Win32
Imports System.Security.Cryptography

Namespace EMP
Partial Public Class Database

    ''' <summary>
    ''' Lists the kinds of message record: outbox display, saved, sent, outbox message and
    ''' temporary.
    ''' </summary>
    Enum MessageType
        OutboxDisplay
        Saved
        Sent
        OutboxMessage
        Temp
    End Enum

    ''' <summary>
    ''' Loads one temporary message and its groups by message ID. Both queries take the same single
    ''' parameter, so the array is built once and used twice. Any query failure is shown in a
    ''' message box rather than thrown. A failed groups query leaves dsGroups as Nothing, and the
    ''' message is then returned without groups.
    ''' </summary>
    Public Function GetTempMessage(ByVal intMessageID As Integer) As Message

        Dim strSQL As String = ""
        Dim strSQLGroups As String = ""
        Dim dsMessage As DataSet
        dsMessage = Nothing
        Dim dsGroups As DataSet
        dsGroups = Nothing
        Dim clsMessage As New Message
        Dim intParamArry(,) As String
        intParamArry = Nothing
        Dim drMessage As DataRow
        drMessage = Nothing
        Dim drGroups As DataRow

        If clsVersionInfo.AccessDB = True Then
            strSQL = "EXECUTE pGetTempMessage"
            strSQLGroups = "EXECUTE pGetTempMessageGroups"
            ' Access saved queries take parameter names without the @ prefix and Access type names
            ' such as Number. The other path uses @-prefixed names and SQL Server type names such
            ' as int.
            clsOLE.BuildParameterList(intParamArry, "inMessageID", "Number", 0, CStr(intMessageID))
            Try
                dsMessage = clsOLE.GetDataSet(strSQL, intParamArry)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Try
                dsGroups = clsOLE.GetDataSet(strSQLGroups, intParamArry)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            strSQL = "pGetTempMessage"
            strSQLGroups = "pGetTempMessageGroups"
            clsSQL.BuildParameterList(intParamArry, "@inMessageID", "int", 0, CStr(intMessageID))
            Try
                dsMessage = clsSQL.GetDataSet(strSQL, intParamArry)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Try
                dsGroups = clsSQL.GetDataSet(strSQLGroups, intParamArry)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' If the message query failed or returned no rows, the message box appears here and a new,
        ' empty Message is returned.
        Try
            drMessage = dsMessage.Tables(0).Rows(0)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return clsMessage
        End Try
        clsMessage.MessageID = CInt(drMessage("MessageID"))
        clsMessage.Subject = (drMessage("Subject")).ToString
        clsMessage.From = drMessage("From").ToString
        clsMessage.ReplyTo = drMessage("ReplyTo").ToString
        clsMessage.Attachment = (drMessage("Attachment")).ToString
        clsMessage.Plain = drMessage("Plain").ToString
        clsMessage.HTML = drMessage("HTML").ToString
        ' IsPlain and IsHTML go through ToString before CBool, so a Boolean column or the text
        ' "True"/"False" converts. A null becomes an empty string, on which CBool throws.
        clsMessage.IsPlain = CBool((drMessage("IsPlain")).ToString)
        clsMessage.IsHTML = CBool((drMessage("IsHTML")).ToString)
        clsMessage.Charset = drMessage("Charset").ToString
        ' If SavedDate or CreateDate cannot be converted, it keeps its default without any error
        ' shown.
        Try
            clsMessage.SavedDate = CDate(drMessage("SavedDate"))
        Catch ex As Exception
        End Try
        Try
            clsMessage.CreateDate = CDate(drMessage("CreateDate"))
        Catch ex As Exception
        End Try
        ' dsGroups is Nothing only when its query threw; an empty result simply adds no groups.
        If dsGroups IsNot Nothing Then
            For Each drGroups In dsGroups.Tables(0).Rows
                Dim clsGroup As New Group
                ' ID is converted through its string form, so a stored 12 or "12" both give 12.
                clsGroup.ID = CInt((drGroups("ID")).ToString)
                clsGroup.Name = drGroups("Name").ToString
                clsMessage.Groups.Add(clsGroup)
            Next
        End If
        Return clsMessage

    End Function

    ''' <summary>
    ''' Copies a saved message into the sent records and returns the new sent message's ID, or 0
    ''' when the copy cannot be read back. The insert is given a new GUID so that
    ''' pGetSentMessageByGUID can find the row again, because the insert call returns no ID here.
    ''' The saved message's group links are then re-created against the new ID, with one
    ''' pInsertSentMessageGroup call per group row. No delete runs in this method, unlike
    ''' InsertTempToSent.
    ''' </summary>
    Public Function InsertSavedToSent(ByVal intMessageID As Integer) As Integer

        Dim dsMessage As New DataSet
        Dim dsGroups As DataSet
        Dim drGroups As DataRow
        Dim drMessage As DataRow
        Dim intParamArry(,) As String
        intParamArry = Nothing
        Dim strSQL As String = ""
        Dim lngMessageID As Integer
        Dim intGroupID As Integer
        ' Generated once per call, so the insert and the lookup that follows use the same value.
        Dim gGUID As Guid = System.Guid.NewGuid()

        If clsVersionInfo.AccessDB = True Then
            intParamArry = Nothing
            strSQL = "EXECUTE pInsertSentFromSaved"
            clsOLE.BuildParameterList(intParamArry, "inGUID", "Text", 0, gGUID.ToString)
            clsOLE.BuildParameterList(intParamArry, "inMessageID", "Number", 0, CStr(intMessageID))
            ' The insert must run before the lookup, which finds the new row only through the GUID
            ' written here.
            clsOLE.ExecSQLCommand(strSQL, intParamArry)
            intParamArry = Nothing
            strSQL = "EXECUTE pGetSentMessageByGUID"
            clsOLE.BuildParameterList(intParamArry, "inGUID", "Text", 0, gGUID.ToString)
            dsMessage = clsOLE.GetDataSet(strSQL, intParamArry)
            Try
                ' Reading row 0 throws when the lookup found nothing. The jump to Cleanup then
                ' returns 0, since lngMessageID still holds its default.
                drMessage = dsMessage.Tables(0).Rows(0)
                lngMessageID = CInt(drMessage("MessageID"))
            Catch ex As Exception
                GoTo Cleanup
            End Try
            intParamArry = Nothing
            strSQL = "EXECUTE pGetSavedMessageGroups"
            clsOLE.BuildParameterList(intParamArry, "MessageID", "Number", 0, CStr(intMessageID))
            dsGroups = clsOLE.GetDataSet(strSQL, intParamArry)
            Try
                ' This read only tests whether any group rows exist. When none do, it goes
                ' straight to Cleanup, so the sent copy gets no group links.
                drGroups = dsGroups.Tables(0).Rows(0)
            Catch ex As Exception
                GoTo Cleanup
            End Try
            ' Each group row yields one link. For example, groups 3 and 7 on saved message 12,
            ' copied as sent message 40, give the calls (40, 3) and (40, 7).
            For Each drGroups In dsGroups.Tables(0).Rows
                intParamArry = Nothing
                strSQL = "EXECUTE pInsertSentMessageGroup"
                intGroupID = CInt(drGroups("ID"))
                ' The message parameter is the new sent ID, not the saved intMessageID passed in.
                clsOLE.BuildParameterList(intParamArry, "inMessageID", "Number", 0, CStr(lngMessageID))
                clsOLE.BuildParameterList(intParamArry, "inGroupID", "Number", 0, CStr(intGroupID))
                clsOLE.ExecSQLCommand(strSQL, intParamArry)
            Next
        Else
            strSQL = "pInsertSentFromSaved"
            clsSQL.BuildParameterList(intParamArry, "@inGUID", "nvarchar", 0, gGUID.ToString)
            clsSQL.BuildParameterList(intParamArry, "@inMessageID", "int", 0, CStr(intMessageID))
            clsSQL.ExecSQLCommand(strSQL, intParamArry)
            intParamArry = Nothing
            strSQL = "pGetSentMessageByGUID"
            clsSQL.BuildParameterList(intParamArry, "@inGUID", "nvarchar", 0, gGUID.ToString)
            dsMessage = clsSQL.GetDataSet(strSQL, intParamArry)
            Try
                drMessage = dsMessage.Tables(0).Rows(0)
                lngMessageID = CInt(drMessage("MessageID"))
            Catch ex As Exception
                GoTo Cleanup
            End Try
            intParamArry = Nothing
            strSQL = "pGetSavedMessageGroups"
            clsSQL.BuildParameterList(intParamArry, "@inMessageID", "int", 0, CStr(intMessageID))
            dsGroups = clsSQL.GetDataSet(strSQL, intParamArry)
            Try
                drGroups = dsGroups.Tables(0).Rows(0)
            Catch ex As Exception
                GoTo Cleanup
            End Try
            For Each drGroups In dsGroups.Tables(0).Rows
                intParamArry = Nothing
                strSQL = "pInsertSentMessageGroup"
                intGroupID = CInt(drGroups("ID"))
                clsSQL.BuildParameterList(intParamArry, "@inMessageID", "int", 0, CStr(lngMessageID))
                clsSQL.BuildParameterList(intParamArry, "@inGroupID", "int", 0, CStr(intGroupID))
                clsSQL.ExecSQLCommand(strSQL, intParamArry)
            Next
        End If
Cleanup:
        dsMessage = Nothing
        drMessage = Nothing
        dsGroups = Nothing
        drGroups = Nothing
        Return lngMessageID

    End Function

    ''' <summary>
    ''' Follows the same sequence as InsertSavedToSent, but reads the temporary message's groups and
    ''' then deletes the temporary group links and the temporary message, keyed by the temporary ID.
    ''' Returns the new sent ID, or 0 when the sent copy cannot be read back; in that case no delete
    ''' runs.
    ''' </summary>
    Public Function InsertTempToSent(ByVal intMessageID As Integer) As Integer

        Dim dsMessage As New DataSet
        Dim dsGroups As DataSet
        Dim drMessage As DataRow
        Dim drGroups As DataRow
        Dim intParamArry(,) As String
        intParamArry = Nothing
        Dim strSQL As String = ""
        Dim lngMessageID As Integer
        Dim intGroupID As Integer
        Dim gGUID As Guid = System.Guid.NewGuid()

        If clsVersionInfo.AccessDB = True Then
            strSQL = "EXECUTE pInsertSentFromTemp"
            clsOLE.BuildParameterList(intParamArry, "inGUID", "Text", 0, gGUID.ToString)
            clsOLE.BuildParameterList(intParamArry, "inMessageID", "Number", 0, CStr(intMessageID))
            clsOLE.ExecSQLCommand(strSQL, intParamArry)
            intParamArry = Nothing
            strSQL = "EXECUTE pGetSentMessageByGUID"
            clsOLE.BuildParameterList(intParamArry, "inGUID", "Text", 0, gGUID.ToString)
            dsMessage = clsOLE.GetDataSet(strSQL, intParamArry)
            ' On the Access path an empty lookup leaves the function at once. Because no Return
            ' runs, the result is the Integer default 0.
            If blnDatasetIsEmpty(dsMessage) Then Exit Function
            Try
                drMessage = dsMessage.Tables(0).Rows(0)
                lngMessageID = CInt(drMessage("MessageID"))
            Catch ex As Exception
                GoTo Cleanup
            End Try
            intParamArry = Nothing
            strSQL = "EXECUTE pGetTempMessageGroups"
            clsOLE.BuildParameterList(intParamArry, "MessageID", "Number", 0, CStr(intMessageID))
            dsGroups = clsOLE.GetDataSet(strSQL, intParamArry)
            ' With no groups, this jumps straight to the deletes below, so the temporary message and
            ' its group rows are removed.
            Try
                drGroups = dsGroups.Tables(0).Rows(0)
            Catch ex As Exception
                ' The label sits inside the Access branch, so this jump still runs only the Access
                ' deletes.
                GoTo DeleteTemp
            End Try
            ' Links are written against lngMessageID, the new sent ID. For example, temporary
            ' message 5 copied as sent message 41 with groups 2 and 9 gives (41, 2) and (41, 9).
            For Each drGroups In dsGroups.Tables(0).Rows
                intParamArry = Nothing
                strSQL = "EXECUTE pInsertSentMessageGroup"
                intGroupID = CInt(drGroups("ID"))
                clsOLE.BuildParameterList(intParamArry, "inMessageID", "Number", 0, CStr(lngMessageID))
                clsOLE.BuildParameterList(intParamArry, "inGroupID", "Number", 0, CStr(intGroupID))
                clsOLE.ExecSQLCommand(strSQL, intParamArry)
            Next
DeleteTemp:
            intParamArry = Nothing
            ' One parameter array serves both deletes, since each takes only the temporary message
            ' ID.
            clsOLE.BuildParameterList(intParamArry, "MessageID", "Number", 0, CStr(intMessageID))
            ' The group links are removed first, then the message row they refer to.
            strSQL = "EXECUTE pDeleteFromTempMessageGroup"
            clsOLE.ExecSQLCommand(strSQL, intParamArry)
            strSQL = "EXECUTE pDeleteFromTempMessages"
            clsOLE.ExecSQLCommand(strSQL, intParamArry)
        Else
            strSQL = "pInsertSentFromTemp"
            clsSQL.BuildParameterList(intParamArry, "@inGUID", "nvarchar", 0, gGUID.ToString)
            clsSQL.BuildParameterList(intParamArry, "@inMessageID", "int", 0, CStr(intMessageID))
            clsSQL.ExecSQLCommand(strSQL, intParamArry)
            intParamArry = Nothing
            strSQL = "pGetSentMessageByGUID"
            clsSQL.BuildParameterList(intParamArry, "@inGUID", "nvarchar", 0, gGUID.ToString)
            dsMessage = clsSQL.GetDataSet(strSQL, intParamArry)
            ' This path has no empty-dataset check before the read. An empty result throws here
            ' and jumps to Cleanup, which returns 0 and skips the deletes.
            Try
                drMessage = dsMessage.Tables(0).Rows(0)
                lngMessageID = CInt(drMessage("MessageID"))
            Catch ex As Exception
                GoTo Cleanup
            End Try
            intParamArry = Nothing
            strSQL = "pGetTempMessageGroups"
            clsSQL.BuildParameterList(intParamArry, "@inMessageID", "int", 0, CStr(intMessageID))
            dsGroups = clsSQL.GetDataSet(strSQL, intParamArry)
            Try
                drGroups = dsGroups.Tables(0).Rows(0)
            Catch ex As Exception
                GoTo DeleteTempSQL
            End Try
            For Each drGroups In dsGroups.Tables(0).Rows
                intParamArry = Nothing
                strSQL = "pInsertSentMessageGroup"
                intGroupID = CInt(drGroups("ID"))
                clsSQL.BuildParameterList(intParamArry, "@inMessageID", "int", 0, CStr(lngMessageID))
                clsSQL.BuildParameterList(intParamArry, "@inGroupID", "int", 0, CStr(intGroupID))
                clsSQL.ExecSQLCommand(strSQL, intParamArry)
            Next
            ' The deletes run only after the sent copy and its groups have been written. A failure
            ' earlier leaves the temporary message in place; with no groups it goes straight here.
DeleteTempSQL:
            intParamArry = Nothing
            clsSQL.BuildParameterList(intParamArry, "@inMessageID", "int", 0, CStr(intMessageID))
            strSQL = "pDeleteFromTempMessageGroup"
            clsSQL.ExecSQLCommand(strSQL, intParamArry)
            strSQL = "pDeleteFromTempMessages"
            clsSQL.ExecSQLCommand(strSQL, intParamArry)
        End If
' Reached by the jumps on a failed lookup, or by falling out of either branch after its deletes.
Cleanup:
        dsMessage = Nothing
        drMessage = Nothing
        dsGroups = Nothing
        drGroups = Nothing
        Return lngMessageID

    End Function

    ''' <summary>
    ''' Loads one signature by ID and returns Nothing when no row matches. The Access path reads the
    ''' text columns with ToString, which turns a null into an empty string. The other path uses
    ''' CStr, which throws on a database null.
    ''' </summary>
    Public Function GetSignature(ByVal intSignatureID As Integer) As Signature

        Dim strSQL As String = ""
        Dim dsSignature As DataSet
        dsSignature = Nothing
        Dim drSignature As DataRow
        drSignature = Nothing
        Dim clsSig As Signature
        clsSig = Nothing
        Dim intParamArry(,) As String
        intParamArry = Nothing

        If clsVersionInfo.AccessDB = True Then
            strSQL = "EXECUTE pGetSignature"
            clsOLE.BuildParameterList(intParamArry, "inSignatureID", "Number", 0, CStr(intSignatureID))
            dsSignature = clsOLE.GetDataSet(strSQL, intParamArry)
            If blnDatasetIsEmpty(dsSignature) Then Return Nothing
            drSignature = dsSignature.Tables(0).Rows(0)
            clsSig = New Signature
            clsSig.SignatureID = CInt((drSignature("SignatureID")))
            clsSig.SettingsID = CInt((drSignature("SettingsID")))
            clsSig.SignatureText = (drSignature("Signature")).ToString()
            clsSig.Title = (drSignature("SignatureName")).ToString()
        Else
            strSQL = "pGetSignature"
            clsSQL.BuildParameterList(intParamArry, "@inSignatureID", "int", 4, CStr(intSignatureID))
            dsSignature = clsSQL.GetDataSet(strSQL, intParamArry)
            If blnDatasetIsEmpty(dsSignature) Then Return Nothing
            drSignature = dsSignature.Tables(0).Rows(0)
            clsSig = New Signature
            clsSig.SignatureID = CInt(drSignature("SignatureID"))
            clsSig.SettingsID = CInt(drSignature("SettingsID"))
            clsSig.SignatureText = CStr(drSignature("Signature"))
            clsSig.Title = CStr(drSignature("SignatureName"))
        End If
        Return clsSig

    End Function

    ''' <summary>
    ''' Sends the signature's title, settings ID and text, together with its SignatureID, to
    ''' pUpdateSignature. Nothing is returned or read back.
    ''' </summary>
    Public Sub SaveSignature(ByVal clsSig As EMP.Signature)

        Dim strSQL As String = ""
        Dim dsSignature As DataSet
        dsSignature = Nothing
        Dim drSignature As DataRow
        drSignature = Nothing
        Dim intParamArry(,) As String
        intParamArry = Nothing

        If clsVersionInfo.AccessDB = True Then
            strSQL = "EXECUTE pUpdateSignature"
            clsOLE.BuildParameterList(intParamArry, "inSignatureName", "Text", 0, clsSig.Title)
            clsOLE.BuildParameterList(intParamArry, "inSettingsID", "Number", 0, CStr(clsSig.SettingsID))
            ' The signature text goes as Memo on Access and as ntext on the other path, long-text
            ' types, while the title uses Text and nvarchar.
            clsOLE.BuildParameterList(intParamArry, "inSignature", "Memo", 0, clsSig.SignatureText)
            clsOLE.BuildParameterList(intParamArry, "inSignatureID", "Number", 0, CStr(clsSig.SignatureID))
            clsOLE.ExecSQLCommand(strSQL, intParamArry)
        Else
            strSQL = "pUpdateSignature"
            clsSQL.BuildParameterList(intParamArry, "@inSignatureName", "nvarchar", 0, clsSig.Title)
            clsSQL.BuildParameterList(intParamArry, "@inSettingsID", "int", 0, CStr(clsSig.SettingsID))
            clsSQL.BuildParameterList(intParamArry, "@inSignature", "ntext", 0, clsSig.SignatureText)
            clsSQL.BuildParameterList(intParamArry, "@inSignatureID", "int", 0, CStr(clsSig.SignatureID))
            clsSQL.ExecSQLCommand(strSQL, intParamArry)
        End If

    End Sub

    ''' <summary>
    ''' Reads the single customer row with CustomerID 1. Only the Access path queries the database;
    ''' the other path returns a new, empty Customer, as the Access path also does when no row
    ''' exists.
    ''' </summary>
    Public Function GetCustomer() As Customer

        Dim strSQL As String
        strSQL = "SELECT CustomerID, FirstName, LastName, CompanyName, Address, CityStateZip, Country, UnsubscribeEmail, " _
            & "ProMail, Reputation, BaseURL FROM Customer WHERE CustomerID = 1"
        Dim drCustomer As DataRow
        drCustomer = Nothing
        Dim clsCust As New Customer
        If clsVersionInfo.AccessDB = True Then
            Dim dsCustomer As DataSet
            dsCustomer = clsOLE.GetDataSet(strSQL)
            If blnDatasetIsEmpty(dsCustomer) = False Then
                drCustomer = dsCustomer.Tables(0).Rows(0)
            Else
                Return New Customer
            End If
            clsCust.CustomerID = CInt(drCustomer("CustomerID"))
            clsCust.FirstName = drCustomer("FirstName").ToString
            clsCust.LastName = drCustomer("LastName").ToString
            clsCust.Company = drCustomer("CompanyName").ToString
            clsCust.Address = drCustomer("Address").ToString
            clsCust.CityStateZip = drCustomer("CityStateZip").ToString
            clsCust.Country = drCustomer("Country").ToString
            clsCust.UnsubscribeEmail = drCustomer("UnsubscribeEmail").ToString
            ' ProMail goes through ToString before CBool, so a Boolean column converts. A null
            ' becomes an empty string, on which CBool throws.
            clsCust.ProMail = CBool((drCustomer("Promail")).ToString)
            clsCust.Reputation = CInt(drCustomer("Reputation"))
            clsCust.BaseURL = drCustomer("BaseURL").ToString
            Return clsCust
        Else
            Return clsCust
        End If

    End Function

    ''' <summary>
    ''' On the Access path, inserts the customer as row 1 when CustomerID is 0, the value an empty
    ''' Customer from GetCustomer carries, and otherwise updates row 1. ProMail, Reputation and
    ''' BaseURL are not written here. On the other path nothing runs.
    ''' </summary>
    Public Sub SaveCustomer(ByVal clsC As EMP.Customer)

        Dim strSQL As String = ""
        Dim dsCustomer As DataSet
        dsCustomer = Nothing
        Dim drCustomer As DataRow
        drCustomer = Nothing

        Dim intParamArry(,) As String
        intParamArry = Nothing

        If clsVersionInfo.AccessDB = True Then
            If clsC.CustomerID = 0 Then
                ' The ID value is the constant 1, so the new row is the one GetCustomer reads
                ' back.
                clsOLE.BuildParameterList(intParamArry, "@CutomerID", "Text", 0, CStr(1))
                clsOLE.BuildParameterList(intParamArry, "@FirstName", "Text", 0, clsC.FirstName)
                clsOLE.BuildParameterList(intParamArry, "@LastName", "Text", 0, clsC.LastName)
                clsOLE.BuildParameterList(intParamArry, "@CompanyName", "Text", 0, clsC.Company)
                clsOLE.BuildParameterList(intParamArry, "@Address", "Text", 0, clsC.Address)
                clsOLE.BuildParameterList(intParamArry, "@CityStateZip", "Text", 0, clsC.CityStateZip)
                clsOLE.BuildParameterList(intParamArry, "@Country", "Text", 0, clsC.Country)
                clsOLE.BuildParameterList(intParamArry, "@UnsubscribeEmail", "Text", 0, clsC.UnsubscribeEmail)
                strSQL = "INSERT INTO Customer (CustomerID, FirstName, LastName, CompanyName, Address, " _
                    & "CityStateZip, Country, UnsubscribeEmail) " _
                    & "VALUES (@CustomerID, @FirstName, @LastName, @CompanyName, @Address, @CityStateZip, @Country, @UnsubscribeEmail)"
                clsOLE.ExecSQLCommand(strSQL, intParamArry)
            Else
                clsOLE.BuildParameterList(intParamArry, "@FirstName", "Text", 0, clsC.FirstName)
                clsOLE.BuildParameterList(intParamArry, "@LastName", "Text", 0, clsC.LastName)
                clsOLE.BuildParameterList(intParamArry, "@CompanyName", "Text", 0, clsC.Company)
                clsOLE.BuildParameterList(intParamArry, "@Address", "Text", 0, clsC.Address)
                clsOLE.BuildParameterList(intParamArry, "@CityStateZip", "Text", 0, clsC.CityStateZip)
                clsOLE.BuildParameterList(intParamArry, "@Country", "Text", 0, clsC.Country)
                clsOLE.BuildParameterList(intParamArry, "@UnsubscribeEmail", "Text", 0, clsC.UnsubscribeEmail)
                clsOLE.BuildParameterList(intParamArry, "@CustomerID", "Number", 0, CStr(clsC.CustomerID))
                ' The WHERE clause fixes the row at CustomerID 1 whatever clsC.CustomerID holds,
                ' matching the single row GetCustomer reads.
                strSQL = "UPDATE Customer " _
                    & "SET FirstName = @FirstName, LastName = @LastName, CompanyName = @CompanyName, " _
                    & "Address = @Address," _
                    & "CityStateZip = @CityStateZip," _
                    & "Country = @Country," _
                    & "UnsubscribeEmail = @UnsubscribeEmail " _
                    & "WHERE CustomerID =1"
                clsOLE.ExecSQLCommand(strSQL, intParamArry)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a summary line of opens for one campaign, always through clsOLE whatever
    ''' clsVersionInfo.AccessDB says. Only rows marked Opened with a non-empty Email are counted.
    ''' For example, three such rows with NumOpens 2, 1 and 4 give "Opens: 7  Unique Opens: 3". With
    ''' no such rows the query returns no group, and an empty string is returned.
    ''' </summary>
    Public Function GetCampaignOpenTitle(ByVal intCampaignID As Integer) As String

        Dim strSQL As String = ""
        Dim dsCampgs As DataSet
        dsCampgs = Nothing
        Dim drCampgs As DataRow
        drCampgs = Nothing
        Dim intParamArry(,) As String
        intParamArry = Nothing
        strSQL = "SELECT CampaignResult.CampaignID, Count(CampaignResult.Email) AS CountOfEmail, " _
            & "Sum(CampaignResult.NumOpens) AS SumOfNumOpens " _
            & "FROM CampaignResult WHERE (CampaignResult.Opened=True  AND Email <> '' AND CampaignResult.CampaignID = @inCampaignID) GROUP BY CampaignID"

        clsOLE.BuildParameterList(intParamArry, "@inCampaignID", "Number", 0, CStr(intCampaignID))
        dsCampgs = clsOLE.GetDataSet(strSQL, intParamArry)
        If blnDatasetIsEmpty(dsCampgs) = False Then
            drCampgs = dsCampgs.Tables(0).Rows(0)
            ' CountOfEmail counts the matching result rows for the campaign, and SumOfNumOpens
            ' adds their NumOpens values.
            Return "Opens: " & drCampgs("SumOfNumOpens") & "  Unique Opens: " & drCampgs("CountOfEmail")
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Writes the customer's ID, names, ProMail flag, reputation and base URL to the Customer
    ''' table, always through clsOLE whatever clsVersionInfo.AccessDB says.
    ''' </summary>
    Private Sub UpdateProMailAccount(ByVal clsC As EMP.Customer)

        Dim strSQL As String = ""
        Dim dsCustomer As DataSet
        dsCustomer = Nothing
        Dim drCustomer As DataRow
        drCustomer = Nothing
        Dim intParamArry(,) As String
        intParamArry = Nothing

        clsOLE.BuildParameterList(intParamArry, "@CutomerID", "Text", 0, CStr(clsC.CustomerID))
        clsOLE.BuildParameterList(intParamArry, "@FirstName", "Text", 0, clsC.FirstName)
        clsOLE.BuildParameterList(intParamArry, "@LastName", "Text", 0, clsC.LastName)
        ' The Boolean is passed as its string form, "True" or "False", under the Yes/No type.
        clsOLE.BuildParameterList(intParamArry, "@ProMail", "Yes/No", 0, CStr(clsC.ProMail))
        clsOLE.BuildParameterList(intParamArry, "@Reputation", "Number", 0, CStr(clsC.Reputation))
        clsOLE.BuildParameterList(intParamArry, "@BaseURL", "Text", 0, clsC.BaseURL)
        strSQL = "UPDATE " _
            & "Customer " _
            & "SET CustomerID = @CustomerID, FirstName = @FirstName, LastName = @LastName, ProMail = @ProMail, " _
            & "Reputation = @Reputation, BaseURL = @BaseURL"
        clsOLE.ExecSQLCommand(strSQL, intParamArry)

    End Sub

End Class 'Database
End Namespace
