CREATE TABLE Groups (ID COUNTER PRIMARY KEY, Name TEXT(100) NOT NULL);

CREATE TABLE Contacts (ID COUNTER PRIMARY KEY, GroupID LONG NOT NULL, Email TEXT(255), FirstName TEXT(50), LastName TEXT(50), JobTitle TEXT(50), Company TEXT(100), Address TEXT(200), City TEXT(50), State TEXT(50), ZipPostal TEXT(50), Country TEXT(100), Phone TEXT(50), Fax TEXT(50), Custom1 TEXT(250), Custom2 TEXT(250), Custom3 TEXT(250), Custom4 TEXT(250), Custom5 TEXT(250), Subscribed YESNO DEFAULT True NOT NULL, Notes MEMO, SubscribeDate DATETIME DEFAULT Now());

CREATE INDEX idxContactsEmail ON Contacts (Email);

CREATE INDEX idxContactsGroupID ON Contacts (GroupID);

CREATE TABLE CampaignStatus (ID LONG PRIMARY KEY, StatusText TEXT(50) NOT NULL);

CREATE TABLE Campaign (CampaignID COUNTER PRIMARY KEY, CampaignName TEXT(50) NOT NULL, ScheduleEnabled YESNO DEFAULT False NOT NULL, StartTime TEXT(50), StartDate TEXT(50), RepeatEvery LONG DEFAULT 0 NOT NULL, RepeatInterval TEXT(50) DEFAULT '' NOT NULL, LastRun DATETIME, UnsubscribeCount LONG DEFAULT 0 NOT NULL, BounceBackCount LONG DEFAULT 0 NOT NULL, MessageCount LONG DEFAULT 0 NOT NULL, SuccessCount LONG DEFAULT 0 NOT NULL, FailureCount LONG DEFAULT 0 NOT NULL, ThrottleEnabled YESNO DEFAULT False NOT NULL, ThrottleEvery LONG DEFAULT 0 NOT NULL, ThrottleNumber LONG DEFAULT 0 NOT NULL, [GUID] TEXT(100) NOT NULL, Status LONG DEFAULT 0 NOT NULL, SendOnce YESNO DEFAULT True NOT NULL, OpenTracking YESNO DEFAULT False NOT NULL);

CREATE TABLE CampaignMessage (CampaignID LONG NOT NULL, SavedMessageID LONG NOT NULL, CONSTRAINT pkCampaignMessage PRIMARY KEY (CampaignID, SavedMessageID));

CREATE TABLE CampaignResult (ID COUNTER PRIMARY KEY, CampaignID LONG NOT NULL, Email TEXT(255) NOT NULL, Success YESNO DEFAULT False NOT NULL, Bounced YESNO DEFAULT False NOT NULL, Unsubscribed YESNO DEFAULT False NOT NULL, LogDate DATETIME DEFAULT Now(), BounceDate DATETIME, UnsubscribeDate DATETIME, Opened YESNO DEFAULT False NOT NULL, OpenDate DATETIME, NumOpens LONG DEFAULT 0);

CREATE INDEX idxCampaignResult ON CampaignResult (CampaignID, Email);

CREATE TABLE SavedMessages (MessageID COUNTER PRIMARY KEY, Subject TEXT(255), [From] TEXT(255), ReplyTo TEXT(255), Attachment MEMO, Plain MEMO, HTML MEMO, IsPlain YESNO DEFAULT False NOT NULL, IsHTML YESNO DEFAULT False NOT NULL, IsSent YESNO DEFAULT False NOT NULL, SentDate DATETIME, IsSaved YESNO DEFAULT True NOT NULL, SavedDate DATETIME, CreateDate DATETIME, [GUID] TEXT(100), Charset TEXT(100), Template TEXT(255));

CREATE TABLE SavedMessageGroup (MessageID LONG NOT NULL, GroupID LONG NOT NULL, CONSTRAINT pkSavedMessageGroup PRIMARY KEY (MessageID, GroupID));

CREATE TABLE SentMessages (MessageID COUNTER PRIMARY KEY, Subject TEXT(255), [From] TEXT(255), ReplyTo TEXT(255), Attachment MEMO, Plain MEMO, HTML MEMO, IsPlain YESNO DEFAULT False NOT NULL, IsHTML YESNO DEFAULT False NOT NULL, IsSent YESNO DEFAULT False NOT NULL, SentDate DATETIME, IsSaved YESNO DEFAULT True NOT NULL, SavedDate DATETIME, CreateDate DATETIME, [GUID] TEXT(100), Charset TEXT(100), Template TEXT(255));

CREATE TABLE SentMessageGroup (MessageID LONG NOT NULL, GroupID LONG NOT NULL, CONSTRAINT pkSentMessageGroup PRIMARY KEY (MessageID, GroupID));

CREATE TABLE TempMessages (MessageID COUNTER PRIMARY KEY, Subject TEXT(255), [From] TEXT(255), ReplyTo TEXT(255), Attachment MEMO, Plain MEMO, HTML MEMO, IsPlain YESNO DEFAULT False NOT NULL, IsHTML YESNO DEFAULT False NOT NULL, IsSent YESNO DEFAULT False NOT NULL, SentDate DATETIME, IsSaved YESNO DEFAULT True NOT NULL, SavedDate DATETIME, CreateDate DATETIME, [GUID] TEXT(100), Charset TEXT(100));

CREATE TABLE TempMessageGroup (MessageID LONG NOT NULL, GroupID LONG NOT NULL, CONSTRAINT pkTempMessageGroup PRIMARY KEY (MessageID, GroupID));

CREATE TABLE Outbox (MessageID COUNTER PRIMARY KEY, SourceMessageID LONG, CampaignID LONG, IsTemp YESNO DEFAULT False NOT NULL, Subject TEXT(255), [From] TEXT(255), ReplyTo TEXT(255), Attachment MEMO, Plain MEMO, HTML MEMO, IsPlain YESNO DEFAULT False NOT NULL, IsHTML YESNO DEFAULT False NOT NULL, Charset TEXT(100), CreateDate DATETIME, SavedDate DATETIME, SentDate DATETIME);

CREATE TABLE Settings (SettingsID COUNTER PRIMARY KEY, ReturnPath TEXT(255), SenderEmail TEXT(255), SenderName TEXT(255), SMTPAuthRequired YESNO DEFAULT False NOT NULL, SMTPPassword TEXT(255), SMTPPlain YESNO DEFAULT False NOT NULL, SMTPServer TEXT(255), SMTPPort LONG DEFAULT 25 NOT NULL, SMTPUserName TEXT(255), SMTPTimeout LONG DEFAULT 30 NOT NULL, SMTPSSL YESNO DEFAULT False NOT NULL, SMTPTLS YESNO DEFAULT False NOT NULL, POP3Server TEXT(255), PopPort LONG DEFAULT 110 NOT NULL, PopUserName TEXT(255), PopPassword TEXT(255), POPBeforeSMTP YESNO DEFAULT False NOT NULL, POPSSL YESNO DEFAULT False NOT NULL, UnsubscribeWords TEXT(50), BouceBackWords TEXT(50), UnsubscribeWeb YESNO DEFAULT False NOT NULL, UnsubscribeMail YESNO DEFAULT False NOT NULL, SubscribeMail YESNO DEFAULT False NOT NULL, SubscribeWords TEXT(50), ProgramGUID TEXT(100));

CREATE TABLE Signature (SignatureID COUNTER PRIMARY KEY, SettingsID LONG NOT NULL, SignatureName TEXT(100) DEFAULT '' NOT NULL, Signature MEMO DEFAULT '' NOT NULL);

CREATE TABLE Customer (CustomerID LONG PRIMARY KEY, FirstName TEXT(50), LastName TEXT(50), CompanyName TEXT(100), Address TEXT(255), CityStateZip TEXT(255), Country TEXT(100), UnsubscribeEmail TEXT(255), ProMail YESNO DEFAULT False NOT NULL, Reputation LONG DEFAULT 0 NOT NULL, BaseURL TEXT(255));

CREATE TABLE Templates (ID COUNTER PRIMARY KEY, Path TEXT(255), Name TEXT(100), ProMailURL TEXT(255), OrderNum LONG);

CREATE TABLE GroupStats (ID COUNTER PRIMARY KEY, GroupID LONG, Email TEXT(255), Bounced YESNO DEFAULT False NOT NULL, Unsubscribed YESNO DEFAULT False NOT NULL, StatDate DATETIME);

INSERT INTO CampaignStatus (ID, StatusText) VALUES (0, 'Draft');

INSERT INTO CampaignStatus (ID, StatusText) VALUES (1, 'Cancelled');

INSERT INTO CampaignStatus (ID, StatusText) VALUES (2, 'Running');

INSERT INTO CampaignStatus (ID, StatusText) VALUES (3, 'Sent');

INSERT INTO Settings (SettingsID, SMTPPort, SMTPTimeout, PopPort, UnsubscribeWords, BouceBackWords, SubscribeWords, ProgramGUID) VALUES (1, 25, 30, 110, 'Unsubscribe', '', 'Subscribe', '');

INSERT INTO Signature (SignatureID, SettingsID, SignatureName, Signature) VALUES (1, 1, '', '');

INSERT INTO Groups (Name) VALUES ('Group1');

INSERT INTO Templates (Path, Name, ProMailURL, OrderNum) VALUES ('blank', 'Blank', '', 1);


CREATE PROCEDURE pGetGroups AS SELECT ID, Name FROM Groups ORDER BY Name;

CREATE PROCEDURE pGetGroup (inID LONG) AS SELECT Name FROM Groups WHERE ID = inID;

CREATE PROCEDURE pGetGroupID (inName TEXT(100)) AS SELECT ID FROM Groups WHERE Name = inName;

CREATE PROCEDURE pInsertGroup (inName TEXT(100)) AS INSERT INTO Groups (Name) VALUES (inName);

CREATE PROCEDURE pUpdateGroup (inName TEXT(100), inID LONG) AS UPDATE Groups SET Name = inName WHERE ID = inID;

CREATE PROCEDURE pDeleteGroup (inID LONG) AS DELETE FROM Groups WHERE ID = inID;

CREATE PROCEDURE pCheckGroupForRecords (inGroupID LONG) AS SELECT TOP 1 ID FROM Contacts WHERE GroupID = inGroupID;

CREATE PROCEDURE pGetContacts (inGroupID LONG) AS SELECT Contacts.ID, Email, FirstName, LastName, JobTitle, Company, Address, City, State, ZipPostal, Country, Phone, Fax, Custom1, Custom2, Custom3, Custom4, Custom5, Subscribed, GroupID, Groups.Name, SubscribeDate, Notes FROM Contacts INNER JOIN Groups ON Contacts.GroupID = Groups.ID WHERE Contacts.GroupID = inGroupID ORDER BY Email;

CREATE PROCEDURE pGetContactsBySubscribed (inSubscribed YESNO, inGroupID LONG) AS SELECT Contacts.ID, Email, FirstName, LastName, JobTitle, Company, Address, City, State, ZipPostal, Country, Phone, Fax, Custom1, Custom2, Custom3, Custom4, Custom5, Subscribed, GroupID, Groups.Name, SubscribeDate, Notes FROM Contacts INNER JOIN Groups ON Contacts.GroupID = Groups.ID WHERE Contacts.GroupID = inGroupID AND Subscribed = inSubscribed ORDER BY Email;

CREATE PROCEDURE pGetContactsForCampaign (inCampaignID LONG, inGroupID LONG) AS SELECT Contacts.ID, Email, FirstName, LastName, JobTitle, Company, Address, City, State, ZipPostal, Country, Phone, Fax, Custom1, Custom2, Custom3, Custom4, Custom5, Subscribed, GroupID, Notes, SubscribeDate FROM Contacts WHERE GroupID = inGroupID AND Subscribed = True ORDER BY ID;

CREATE PROCEDURE pGetContact (inContactID LONG) AS SELECT * FROM Contacts WHERE ID = inContactID;

CREATE PROCEDURE pGetContactByAddr (inEmail TEXT(255)) AS SELECT ID FROM Contacts WHERE Email = inEmail;

CREATE PROCEDURE pGetAllContacts AS SELECT TOP 1 Email, FirstName, LastName, JobTitle, Company, Address, City, State, ZipPostal, Country, Phone, Fax, Custom1, Custom2, Custom3, Custom4, Custom5, Subscribed, Notes, SubscribeDate FROM Contacts;

CREATE PROCEDURE pCount AS SELECT Count(*) AS [count] FROM Contacts;

CREATE PROCEDURE pGetContactCount (inGroupID LONG) AS SELECT Count(*) AS ContactCount FROM Contacts WHERE GroupID = inGroupID AND Subscribed = True;

CREATE PROCEDURE pInsertContact (inGroupID LONG, inEmail TEXT(255), inFirstName TEXT(50), inLastName TEXT(50), inJobTitle TEXT(50), inCompany TEXT(100), inAddress TEXT(200), inCity TEXT(50), inState TEXT(50), inZipPostal TEXT(50), inCountry TEXT(100), inPhone TEXT(50), inFax TEXT(50), inCustom1 TEXT(250), inCustom2 TEXT(250), inCustom3 TEXT(250), inCustom4 TEXT(250), inCustom5 TEXT(250), inSubscribed YESNO, inNotes MEMO, inSubscribeDate DATETIME) AS INSERT INTO Contacts (GroupID, Email, FirstName, LastName, JobTitle, Company, Address, City, State, ZipPostal, Country, Phone, Fax, Custom1, Custom2, Custom3, Custom4, Custom5, Subscribed, Notes, SubscribeDate) VALUES (inGroupID, inEmail, inFirstName, inLastName, inJobTitle, inCompany, inAddress, inCity, inState, inZipPostal, inCountry, inPhone, inFax, inCustom1, inCustom2, inCustom3, inCustom4, inCustom5, inSubscribed, inNotes, inSubscribeDate);

CREATE PROCEDURE pUpdateContact (inGroupID LONG, inEmail TEXT(255), inFirstName TEXT(50), inLastName TEXT(50), inJobTitle TEXT(50), inCompany TEXT(100), inAddress TEXT(200), inCity TEXT(50), inState TEXT(50), inZipPostal TEXT(50), inCountry TEXT(100), inPhone TEXT(50), inFax TEXT(50), inCustom1 TEXT(250), inCustom2 TEXT(250), inCustom3 TEXT(250), inCustom4 TEXT(250), inCustom5 TEXT(250), inSubscribed YESNO, inNotes MEMO, inSubscribeDate DATETIME, inID LONG) AS UPDATE Contacts SET GroupID = inGroupID, Email = inEmail, FirstName = inFirstName, LastName = inLastName, JobTitle = inJobTitle, Company = inCompany, Address = inAddress, City = inCity, State = inState, ZipPostal = inZipPostal, Country = inCountry, Phone = inPhone, Fax = inFax, Custom1 = inCustom1, Custom2 = inCustom2, Custom3 = inCustom3, Custom4 = inCustom4, Custom5 = inCustom5, Subscribed = inSubscribed, Notes = inNotes, SubscribeDate = inSubscribeDate WHERE ID = inID;

CREATE PROCEDURE pDeleteContact (inID LONG) AS DELETE FROM Contacts WHERE ID = inID;

CREATE PROCEDURE pMoveContact (inGroupID LONG, inContactID LONG) AS UPDATE Contacts SET GroupID = inGroupID WHERE ID = inContactID;

CREATE PROCEDURE pMarkContact (inSubscribed YESNO, inID LONG) AS UPDATE Contacts SET Subscribed = inSubscribed WHERE ID = inID;

CREATE PROCEDURE pCheckDupes (inGroupID LONG) AS SELECT ID, Email, FirstName, LastName, JobTitle, Company, Address, City, State, ZipPostal, Country, Phone, Fax, Custom1, Custom2, Custom3, Custom4, Custom5, Subscribed, GroupID FROM Contacts WHERE GroupID = inGroupID AND Email IN (SELECT Email FROM Contacts WHERE GroupID = inGroupID GROUP BY Email HAVING Count(*) > 1) ORDER BY Email;

CREATE PROCEDURE pGetGroupOfEmail (inEmail TEXT(255)) AS SELECT DISTINCT GroupID AS ID FROM Contacts WHERE Email = inEmail;

CREATE PROCEDURE pInsertGroupStat (inID LONG, inEmail TEXT(255), inBounced YESNO, inUnsubscribed YESNO, dtDate DATETIME) AS INSERT INTO GroupStats (GroupID, Email, Bounced, Unsubscribed, StatDate) VALUES (inID, inEmail, inBounced, inUnsubscribed, dtDate);


CREATE PROCEDURE pGetCampaign (inCampaignID LONG) AS SELECT * FROM Campaign WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pGetCampaignByGUID (inGUID TEXT(100)) AS SELECT CampaignID FROM Campaign WHERE [GUID] = inGUID;

CREATE PROCEDURE pInsertCampaign (inCampaignName TEXT(50), inThrottleEnabled YESNO, inThrottleEvery LONG, inThrottleNumber LONG, inGUID TEXT(100), inScheduleEnabled YESNO, inStartTime TEXT(50), inStartDate TEXT(50), inRepeatEvery LONG, inRepeatInterval TEXT(50), inSendOnce YESNO, inStatus LONG, inOpenTracking YESNO) AS INSERT INTO Campaign (CampaignName, ThrottleEnabled, ThrottleEvery, ThrottleNumber, [GUID], ScheduleEnabled, StartTime, StartDate, RepeatEvery, RepeatInterval, SendOnce, Status, OpenTracking) VALUES (inCampaignName, inThrottleEnabled, inThrottleEvery, inThrottleNumber, inGUID, inScheduleEnabled, inStartTime, inStartDate, inRepeatEvery, inRepeatInterval, inSendOnce, inStatus, inOpenTracking);

CREATE PROCEDURE pUpdateCampaign (inCampaignName TEXT(50), inThrottleEnabled YESNO, inThrottleEvery LONG, inThrottleNumber LONG, inScheduleEnabled YESNO, inStartTime TEXT(50), inStartDate TEXT(50), inRepeatEvery LONG, inRepeatInterval TEXT(50), inSendOnce YESNO, inStatus LONG, inOpenTracking YESNO, inCampaignID LONG) AS UPDATE Campaign SET CampaignName = inCampaignName, ThrottleEnabled = inThrottleEnabled, ThrottleEvery = inThrottleEvery, ThrottleNumber = inThrottleNumber, ScheduleEnabled = inScheduleEnabled, StartTime = inStartTime, StartDate = inStartDate, RepeatEvery = inRepeatEvery, RepeatInterval = inRepeatInterval, SendOnce = inSendOnce, Status = inStatus, OpenTracking = inOpenTracking WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pUpdateCampStatus (inStatus LONG, inCampaignID LONG) AS UPDATE Campaign SET Status = inStatus WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pUpdateLastRun (inCampaignID LONG) AS UPDATE Campaign SET LastRun = Now() WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pDeleteCamp (inCampaignID LONG) AS DELETE FROM Campaign WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pDeleteCampMsgs (inCampaignID LONG) AS DELETE FROM CampaignMessage WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pInsertCampMsg (inCampaignID LONG, inSavedMessageID LONG) AS INSERT INTO CampaignMessage (CampaignID, SavedMessageID) VALUES (inCampaignID, inSavedMessageID);

CREATE PROCEDURE pDeleteCampMsg (inCampaignID LONG, inSavedMessageID LONG) AS DELETE FROM CampaignMessage WHERE CampaignID = inCampaignID AND SavedMessageID = inSavedMessageID;

CREATE PROCEDURE pGetCampMsgs (inCampaignID LONG) AS SELECT SavedMessageID FROM CampaignMessage WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pGetSavedMsgsForCamp (inCampaignID LONG) AS SELECT SavedMessages.* FROM SavedMessages INNER JOIN CampaignMessage ON SavedMessages.MessageID = CampaignMessage.SavedMessageID WHERE CampaignMessage.CampaignID = inCampaignID;

CREATE PROCEDURE pGetCampaignThrottle (inCampaignID LONG) AS SELECT ThrottleEnabled, ThrottleEvery, ThrottleNumber FROM Campaign WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pGetCampaignSchedule (inCampaignID LONG) AS SELECT ScheduleEnabled, StartDate, StartTime, RepeatEvery, RepeatInterval FROM Campaign WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pSaveCampaignSchedule (inScheduleEnabled YESNO, inStartTime TEXT(50), inStartDate TEXT(50), inRepeatEvery LONG, inRepeatInterval TEXT(50), inCampaignID LONG) AS UPDATE Campaign SET ScheduleEnabled = inScheduleEnabled, StartTime = inStartTime, StartDate = inStartDate, RepeatEvery = inRepeatEvery, RepeatInterval = inRepeatInterval WHERE CampaignID = inCampaignID;

CREATE PROCEDURE pCheckForScheduled AS SELECT CampaignID FROM Campaign WHERE ScheduleEnabled = True;

CREATE PROCEDURE pGetScheduledCampaigns AS SELECT CampaignID, RepeatEvery, RepeatInterval, StartDate, StartTime, LastRun FROM Campaign WHERE ScheduleEnabled = True;

CREATE PROCEDURE pRemoveCampScheduled (inCampaignID LONG) AS UPDATE Campaign SET ScheduleEnabled = False WHERE CampaignID = inCampaignID;


CREATE PROCEDURE pInsertSavedMessage (inSubject TEXT(255), inFrom TEXT(255), inReplyTo TEXT(255), inAttachment MEMO, inPlain MEMO, inHTML MEMO, inIsPlain YESNO, inIsHTML YESNO, inIsSent YESNO, inSentDate DATETIME, inIsSaved YESNO, inSavedDate DATETIME, inCreateDate DATETIME, inGuid TEXT(100), inCharset TEXT(100), inTemplate TEXT(255)) AS INSERT INTO SavedMessages (Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, IsSent, SentDate, IsSaved, SavedDate, CreateDate, [GUID], Charset, Template) VALUES (inSubject, inFrom, inReplyTo, inAttachment, inPlain, inHTML, inIsPlain, inIsHTML, inIsSent, inSentDate, inIsSaved, inSavedDate, inCreateDate, inGuid, inCharset, inTemplate);

CREATE PROCEDURE pGetSavedMessageByGUID (inGuid TEXT(100)) AS SELECT MessageID FROM SavedMessages WHERE [GUID] = inGuid;

CREATE PROCEDURE pUpdateSavedMessage (inSubject TEXT(255), inFrom TEXT(255), inReplyTo TEXT(255), inAttachment MEMO, inPlain MEMO, inHTML MEMO, inIsPlain YESNO, inIsHTML YESNO, inIsSaved YESNO, inSavedDate DATETIME, inCharset TEXT(100), inTemplate TEXT(255), inMessageID LONG) AS UPDATE SavedMessages SET Subject = inSubject, [From] = inFrom, ReplyTo = inReplyTo, Attachment = inAttachment, Plain = inPlain, HTML = inHTML, IsPlain = inIsPlain, IsHTML = inIsHTML, IsSaved = inIsSaved, SavedDate = inSavedDate, Charset = inCharset, Template = inTemplate WHERE MessageID = inMessageID;

CREATE PROCEDURE pDeleteSavedMessageGroup (inMessageID LONG) AS DELETE FROM SavedMessageGroup WHERE MessageID = inMessageID;

CREATE PROCEDURE pInsertSavedMessageGroup (inMessageID LONG, inGroupID LONG) AS INSERT INTO SavedMessageGroup (MessageID, GroupID) VALUES (inMessageID, inGroupID);

CREATE PROCEDURE pGetSavedMessage (inMessageID LONG) AS SELECT * FROM SavedMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pGetSavedMessageGroups (inMessageID LONG) AS SELECT Groups.ID, Groups.Name FROM SavedMessageGroup INNER JOIN Groups ON SavedMessageGroup.GroupID = Groups.ID WHERE SavedMessageGroup.MessageID = inMessageID;

CREATE PROCEDURE pGetSaved AS SELECT MessageID, [From], (SELECT Min(Groups.Name) FROM SavedMessageGroup INNER JOIN Groups ON SavedMessageGroup.GroupID = Groups.ID WHERE SavedMessageGroup.MessageID = SavedMessages.MessageID) AS ToGroup, Subject, CreateDate, SavedDate, SentDate FROM SavedMessages ORDER BY MessageID DESC;

CREATE PROCEDURE pGetSavedList AS SELECT MessageID, Subject, [From], CreateDate, SavedDate FROM SavedMessages ORDER BY MessageID DESC;

CREATE PROCEDURE pDeleteMessageFromSaved (inMessageID LONG) AS DELETE FROM SavedMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pInsertSentFromSaved (inGUID TEXT(100), inMessageID LONG) AS INSERT INTO SentMessages (Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, IsSent, SentDate, IsSaved, SavedDate, CreateDate, [GUID], Charset, Template) SELECT Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, True, Now(), IsSaved, SavedDate, CreateDate, inGUID, Charset, Template FROM SavedMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pInsertSentFromTemp (inGUID TEXT(100), inMessageID LONG) AS INSERT INTO SentMessages (Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, IsSent, SentDate, IsSaved, SavedDate, CreateDate, [GUID], Charset) SELECT Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, True, Now(), IsSaved, SavedDate, CreateDate, inGUID, Charset FROM TempMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pGetSentMessageByGUID (inGUID TEXT(100)) AS SELECT MessageID FROM SentMessages WHERE [GUID] = inGUID;

CREATE PROCEDURE pInsertSentMessageGroup (inMessageID LONG, inGroupID LONG) AS INSERT INTO SentMessageGroup (MessageID, GroupID) VALUES (inMessageID, inGroupID);

CREATE PROCEDURE pGetSent AS SELECT MessageID, [From], (SELECT Min(Groups.Name) FROM SentMessageGroup INNER JOIN Groups ON SentMessageGroup.GroupID = Groups.ID WHERE SentMessageGroup.MessageID = SentMessages.MessageID) AS ToGroup, Subject, CreateDate, SavedDate, SentDate FROM SentMessages ORDER BY MessageID DESC;

CREATE PROCEDURE pGetSentMessage (inMessageID LONG) AS SELECT * FROM SentMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pGetSentMessageGroups (inMessageID LONG) AS SELECT Groups.ID, Groups.Name FROM SentMessageGroup INNER JOIN Groups ON SentMessageGroup.GroupID = Groups.ID WHERE SentMessageGroup.MessageID = inMessageID;

CREATE PROCEDURE pDeleteMessageFromSent (inMessageID LONG) AS DELETE FROM SentMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pInsertTempMessage (inSubject TEXT(255), inFrom TEXT(255), inReplyTo TEXT(255), inAttachment MEMO, inPlain MEMO, inHTML MEMO, inIsPlain YESNO, inIsHTML YESNO, inIsSent YESNO, inSentDate DATETIME, inIsSaved YESNO, inSavedDate DATETIME, inCreateDate DATETIME, inGuid TEXT(100), inCharset TEXT(100)) AS INSERT INTO TempMessages (Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, IsSent, SentDate, IsSaved, SavedDate, CreateDate, [GUID], Charset) VALUES (inSubject, inFrom, inReplyTo, inAttachment, inPlain, inHTML, inIsPlain, inIsHTML, inIsSent, inSentDate, inIsSaved, inSavedDate, inCreateDate, inGuid, inCharset);

CREATE PROCEDURE pGetTempMessageByGUID (inGuid TEXT(100)) AS SELECT MessageID FROM TempMessages WHERE [GUID] = inGuid;

CREATE PROCEDURE pInsertTempMessageGroup (inMessageID LONG, inGroupID LONG) AS INSERT INTO TempMessageGroup (MessageID, GroupID) VALUES (inMessageID, inGroupID);

CREATE PROCEDURE pGetTempMessage (inMessageID LONG) AS SELECT * FROM TempMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pGetTempMessageGroups (inMessageID LONG) AS SELECT Groups.ID, Groups.Name FROM TempMessageGroup INNER JOIN Groups ON TempMessageGroup.GroupID = Groups.ID WHERE TempMessageGroup.MessageID = inMessageID;

CREATE PROCEDURE pDeleteFromTempMessageGroup (inMessageID LONG) AS DELETE FROM TempMessageGroup WHERE MessageID = inMessageID;

CREATE PROCEDURE pDeleteFromTempMessages (inMessageID LONG) AS DELETE FROM TempMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pInsertSavedToOutbox (inCampaignID LONG, inMessageID LONG) AS INSERT INTO Outbox (SourceMessageID, CampaignID, IsTemp, Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, Charset, CreateDate, SavedDate) SELECT MessageID, inCampaignID, False, Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, Charset, CreateDate, SavedDate FROM SavedMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pInsertTempToOutbox (inMessageID LONG) AS INSERT INTO Outbox (SourceMessageID, CampaignID, IsTemp, Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, Charset, CreateDate, SavedDate) SELECT MessageID, 0, True, Subject, [From], ReplyTo, Attachment, Plain, HTML, IsPlain, IsHTML, Charset, CreateDate, SavedDate FROM TempMessages WHERE MessageID = inMessageID;

CREATE PROCEDURE pGetOutboxMessagesToDisplay AS SELECT MessageID, [From], (SELECT Min(Groups.Name) FROM SavedMessageGroup INNER JOIN Groups ON SavedMessageGroup.GroupID = Groups.ID WHERE SavedMessageGroup.MessageID = Outbox.SourceMessageID) AS ToGroup, Subject, CreateDate, SavedDate, SentDate FROM Outbox ORDER BY MessageID;

CREATE PROCEDURE pGetOutboxMessages AS SELECT * FROM Outbox ORDER BY MessageID;

CREATE PROCEDURE pDeleteFromOutbox (inMessageID LONG) AS DELETE FROM Outbox WHERE MessageID = inMessageID;

CREATE PROCEDURE pDeleteAllFromOutbox AS DELETE FROM Outbox;


CREATE PROCEDURE pGetSentResults (inCampaignID LONG, inSuccess YESNO) AS SELECT Email, LogDate FROM CampaignResult WHERE CampaignID = inCampaignID AND Success = inSuccess ORDER BY Email;

CREATE PROCEDURE pGetBounceBacks (inCampaginID LONG) AS SELECT Email, BounceDate FROM CampaignResult WHERE CampaignID = inCampaginID AND Bounced = True ORDER BY Email;

CREATE PROCEDURE pGetUnsubscribers (inCampaignID LONG) AS SELECT Email, UnsubscribeDate FROM CampaignResult WHERE CampaignID = inCampaignID AND Unsubscribed = True ORDER BY Email;

CREATE PROCEDURE pGetCampaignStats (inCampaignID LONG) AS SELECT 'Campaign' AS Header, CampaignName AS Summary FROM Campaign WHERE CampaignID = inCampaignID UNION ALL SELECT 'Status', StatusText FROM Campaign INNER JOIN CampaignStatus ON Campaign.Status = CampaignStatus.ID WHERE CampaignID = inCampaignID UNION ALL SELECT 'Last run', LastRun FROM Campaign WHERE CampaignID = inCampaignID UNION ALL SELECT 'Sent', Count(*) FROM CampaignResult WHERE CampaignID = inCampaignID UNION ALL SELECT 'Successful', Count(*) FROM CampaignResult WHERE CampaignID = inCampaignID AND Success = True UNION ALL SELECT 'Failed', Count(*) FROM CampaignResult WHERE CampaignID = inCampaignID AND Success = False UNION ALL SELECT 'Bounced', Count(*) FROM CampaignResult WHERE CampaignID = inCampaignID AND Bounced = True UNION ALL SELECT 'Unsubscribed', Count(*) FROM CampaignResult WHERE CampaignID = inCampaignID AND Unsubscribed = True UNION ALL SELECT 'Opens', Count(*) FROM CampaignResult WHERE CampaignID = inCampaignID AND Opened = True;

CREATE PROCEDURE pUpdateUnsubscribe (inEmail TEXT(255)) AS UPDATE CampaignResult SET Unsubscribed = True, UnsubscribeDate = Now() WHERE Email = inEmail;

CREATE PROCEDURE pUpdateBounce (inEmail TEXT(255)) AS UPDATE CampaignResult SET Bounced = True, BounceDate = Now() WHERE Email = inEmail;


CREATE PROCEDURE pGetSettings AS SELECT TOP 1 * FROM Settings ORDER BY SettingsID;

CREATE PROCEDURE pUpdateSMTPSettings (inReturnPath TEXT(255), inSenderEmail TEXT(255), inSenderName TEXT(255), inSMTPAuthRequired YESNO, inSMTPPassword TEXT(255), inSMTPPlain YESNO, inSMTPServer TEXT(255), inSMTPPort LONG, inSMTPUserName TEXT(255), inSMTPTimeout LONG, inSMTPSSL YESNO, inSMTPTLS YESNO, inSettingsID LONG) AS UPDATE Settings SET ReturnPath = inReturnPath, SenderEmail = inSenderEmail, SenderName = inSenderName, SMTPAuthRequired = inSMTPAuthRequired, SMTPPassword = inSMTPPassword, SMTPPlain = inSMTPPlain, SMTPServer = inSMTPServer, SMTPPort = inSMTPPort, SMTPUserName = inSMTPUserName, SMTPTimeout = inSMTPTimeout, SMTPSSL = inSMTPSSL, SMTPTLS = inSMTPTLS WHERE SettingsID = inSettingsID;

CREATE PROCEDURE pUpdatePOPSettings (inPOP3Server TEXT(255), inPopPort LONG, inPopUserName TEXT(255), inPopPassword TEXT(255), inPOPBeforeSMTP YESNO, inBBWords TEXT(50), inUnsubscribeWords TEXT(50), inUnsubscribeWeb YESNO, inUnsubscribeMail YESNO, inSubscribeMail YESNO, inSubscribeWords TEXT(50), inPOPSSL YESNO, inSettingsID LONG) AS UPDATE Settings SET POP3Server = inPOP3Server, PopPort = inPopPort, PopUserName = inPopUserName, PopPassword = inPopPassword, POPBeforeSMTP = inPOPBeforeSMTP, BouceBackWords = inBBWords, UnsubscribeWords = inUnsubscribeWords, UnsubscribeWeb = inUnsubscribeWeb, UnsubscribeMail = inUnsubscribeMail, SubscribeMail = inSubscribeMail, SubscribeWords = inSubscribeWords, POPSSL = inPOPSSL WHERE SettingsID = inSettingsID;

CREATE PROCEDURE pGetPopSettings AS SELECT TOP 1 SettingsID, POP3Server, PopPort, PopUserName, PopPassword, POPBeforeSMTP, POPSSL, BouceBackWords, UnsubscribeWords, UnsubscribeWeb, UnsubscribeMail, SubscribeMail, SubscribeWords FROM Settings ORDER BY SettingsID;

CREATE PROCEDURE pGetSignature (inSignatureID LONG) AS SELECT SignatureID, SettingsID, Signature, SignatureName FROM Signature WHERE SignatureID = inSignatureID;

CREATE PROCEDURE pUpdateSignature (inSignatureName TEXT(100), inSettingsID LONG, inSignature MEMO, inSignatureID LONG) AS UPDATE Signature SET SignatureName = inSignatureName, SettingsID = inSettingsID, Signature = inSignature WHERE SignatureID = inSignatureID;

CREATE PROCEDURE pGetGUID AS SELECT TOP 1 ProgramGUID FROM Settings ORDER BY SettingsID;

CREATE PROCEDURE pUpdateGUID (inGUID TEXT(100)) AS UPDATE Settings SET ProgramGUID = inGUID;
