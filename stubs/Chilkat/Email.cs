// Stand-in for Chilkat.Email: the message members EMP calls, kept as state and turned into MIME by MimeKit.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using MimeKit;
using MimeKit.Utils;

namespace Chilkat
{
    public partial class Email
    {
        readonly List<MailboxAddress> to = new List<MailboxAddress>();
        readonly List<KeyValuePair<string, string>> headers = new List<KeyValuePair<string, string>>();
        readonly List<MimePart> related = new List<MimePart>(), attachments = new List<MimePart>();
        string html, plain;

        public string Charset { get; set; } = "utf-8";
        public string FromName { get; set; } = "";
        public string FromAddress { get; set; } = "";
        public string ReplyTo { get; set; } = "";
        public string BounceAddress { get; set; } = "";
        public string Subject { get; set; } = "";

        internal string EnvelopeFrom => string.IsNullOrEmpty(BounceAddress) ? FromAddress : BounceAddress;

        public bool AddTo(string friendlyName, string emailAddress)
        {
            try { to.Add(new MailboxAddress(friendlyName ?? "", emailAddress)); return true; }
            catch (Exception) { return false; }
        }

        public void ClearTo() => to.Clear();

        // The To address at index: the bare address, or "Name <address>" when it has a name; null if none.
        public string GetTo(int index)
        {
            var m = to.ElementAtOrDefault(index);
            return m == null ? null : string.IsNullOrEmpty(m.Name) ? m.Address : m.ToString();
        }

        public void AddHeaderField(string fieldName, string fieldValue)
        {
            RemoveHeaderField(fieldName);
            headers.Add(new KeyValuePair<string, string>(fieldName, fieldValue));
        }

        public void RemoveHeaderField(string fieldName) =>
            headers.RemoveAll(h => h.Key.Equals(fieldName, StringComparison.OrdinalIgnoreCase));

        public string GetHeaderField(string fieldName) =>
            headers.FirstOrDefault(h => h.Key.Equals(fieldName, StringComparison.OrdinalIgnoreCase)).Value;

        public void SetHtmlBody(string htmlBody) => html = htmlBody;

        public bool AddPlainTextAlternativeBody(string body) { plain = body; return true; }

        // A Windows path as the callers build it ("\" separators; "file:///" already cut off) made usable here.
        internal static string LocalPath(string path)
        {
            if (Path.DirectorySeparatorChar == '/') path = path.Replace('\\', '/');
            return File.Exists(path) || Path.IsPathRooted(path) || !File.Exists("/" + path) ? path : "/" + path;
        }

        static MimePart FilePart(string path, string disposition)
        {
            var part = new MimePart(MimeTypes.GetMimeType(path))
            {
                Content = new MimeContent(new MemoryStream(File.ReadAllBytes(LocalPath(path)))),
                ContentTransferEncoding = ContentEncoding.Base64,
                ContentDisposition = new ContentDisposition(disposition),
                FileName = path.Substring(path.LastIndexOfAny(new[] { '/', '\\' }) + 1)
            };
            return part;
        }

        // Embeds a file for the HTML body; returns its Content-ID (without "cid:" and "<>"), or null.
        public string AddRelatedFile(string path)
        {
            try
            {
                var part = FilePart(path, ContentDisposition.Inline);
                part.ContentId = MimeUtils.GenerateMessageId();
                related.Add(part);
                return part.ContentId;
            }
            catch (Exception) { return null; }
        }

        // Attaches a file; returns its content type, or null when it cannot be read.
        public string AddFileAttachment(string path)
        {
            try
            {
                var part = FilePart(path, ContentDisposition.Attachment);
                attachments.Add(part);
                return part.ContentType.MimeType;
            }
            catch (Exception) { return null; }
        }

        public bool LoadEml(string mimePath)
        {
            try { Load(MimeMessage.Load(LocalPath(mimePath))); return true; }
            catch (Exception) { return false; }
        }

        // Takes the addresses, headers, subject and bodies of a parsed message.
        internal void Load(MimeMessage m)
        {
            to.Clear();
            to.AddRange(m.To.Mailboxes);
            headers.Clear();
            headers.AddRange(m.Headers.Select(h => new KeyValuePair<string, string>(h.Field, h.Value)));
            var from = m.From.Mailboxes.FirstOrDefault();
            FromName = from?.Name ?? "";
            FromAddress = from?.Address ?? "";
            ReplyTo = m.ReplyTo.Mailboxes.FirstOrDefault()?.Address ?? "";
            Subject = m.Subject ?? "";
            html = m.HtmlBody;
            plain = m.TextBody;
        }

        // mixed[ alternative[ text/plain, related[ text/html, inline files ] ], attachments ]
        internal MimeMessage ToMime()
        {
            var enc = Encoding.GetEncoding(string.IsNullOrEmpty(Charset) ? "utf-8" : Charset);
            var m = new MimeMessage();
            m.From.Add(new MailboxAddress(enc, FromName ?? "", FromAddress));
            if (!string.IsNullOrEmpty(ReplyTo)) m.ReplyTo.Add(MailboxAddress.Parse(ReplyTo));
            m.To.AddRange(to);
            m.Headers.Replace(HeaderId.Subject, enc, Subject ?? "");
            foreach (var h in headers) m.Headers.Add(new Header(enc, h.Key, h.Value ?? ""));
            var alternative = new Multipart("alternative");
            if (plain != null) alternative.Add(Text("plain", plain, enc));
            if (html != null)
            {
                MimeEntity h = Text("html", html, enc);
                if (related.Count > 0)
                {
                    var r = new MultipartRelated { Root = h };
                    foreach (var p in related) r.Add(p);
                    h = r;
                }
                alternative.Add(h);
            }
            MimeEntity body = alternative.Count == 0 ? Text("plain", "", enc) : alternative.Count == 1 ? alternative[0] : alternative;
            if (attachments.Count > 0)
            {
                var mixed = new Multipart("mixed") { body };
                foreach (var a in attachments) mixed.Add(a);
                body = mixed;
            }
            m.Body = body;
            return m;
        }

        static TextPart Text(string subtype, string text, Encoding enc)
        {
            var t = new TextPart(subtype);
            t.SetText(enc, text);
            return t;
        }
    }
}
