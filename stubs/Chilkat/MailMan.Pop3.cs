// Stand-in for Chilkat's POP3 mailbox reading (MailMan.CopyMail and DeleteEmail, EmailBundle, Email.Uidl and Body), done by MailKit's Pop3Client.
using System.Collections.Generic;

namespace Chilkat
{
    public partial class MailMan
    {
        // The UIDL listing taken by CopyMail: message numbers don't change within a POP3 session, and a
        // listing asked for after a deletion leaves the deleted message out.
        IList<string> popUids;

        // Reads every message of the mailbox and leaves them there; null when the mailbox cannot be read.
        // The session stays open for DeleteEmail until Pop3EndSession.
        public EmailBundle CopyMail()
        {
            EmailBundle bundle = null;
            Run("CopyMail", l =>
            {
                var client = Pop3Connect(l);
                var uids = popUids = client.GetMessageUids();
                var b = new EmailBundle();
                for (int i = 0; i < client.Count; i++)
                {
                    var e = new Email { Uidl = uids[i] };
                    e.Load(client.GetMessage(i));
                    b.Add(e);
                }
                l.Line(b.MessageCount + " messages");
                bundle = b;
                return true;
            });
            return bundle;
        }

        // Marks the message with the email's UIDL for deletion; the server deletes it at Pop3EndSession.
        public bool DeleteEmail(Email email) => Run("DeleteEmail", l =>
        {
            var client = Pop3Connect(l);
            int i = (popUids ?? client.GetMessageUids()).IndexOf(email.Uidl);
            if (i < 0) return false;
            client.DeleteMessage(i);
            return true;
        });
    }

    public class EmailBundle
    {
        readonly List<Email> emails = new List<Email>();
        public int MessageCount => emails.Count;
        public Email GetEmail(int index) => index >= 0 && index < emails.Count ? emails[index] : null;
        internal void Add(Email email) => emails.Add(email);
    }

    public partial class Email
    {
        public string Uidl { get; internal set; } = "";
        // The plain-text body, or the HTML body when the message has no plain text.
        public string Body => plain ?? html ?? "";
    }
}
