// Stand-in for Chilkat.MailMan: the SMTP, POP3, SMTPQ and MX members EMP calls, done by MailKit/MimeKit and DnsClient.
using System;
using System.IO;
using System.Linq;
using System.Text;
using MailKit;
using MailKit.Net.Pop3;
using MailKit.Net.Smtp;
using MailKit.Security;
using MimeKit;

namespace Chilkat
{
    // The protocol log of one call, read back as LastErrorText: server lines "Response:", client lines "sending:".
    sealed class Log : IProtocolLogger
    {
        readonly StringBuilder sb = new StringBuilder();
        bool data;                                    // inside DATA: the message itself is not logged
        public Log Current;                           // the client outlives a call, so it logs into the call's Log
        public IAuthenticationSecretDetector AuthenticationSecretDetector { get; set; }
        public void Line(string s) => sb.Append("    ").Append(s).Append("\r\n");
        public void LogConnect(Uri uri) => Current?.Line("Connecting to " + uri);
        public void LogClient(byte[] b, int o, int n)
        {
            if (Current == null || Current.data) return;
            var copy = new byte[n];
            Buffer.BlockCopy(b, o, copy, 0, n);
            foreach (var s in AuthenticationSecretDetector?.DetectSecrets(b, o, n) ?? Enumerable.Empty<AuthenticationSecret>())
                for (int i = 0; i < s.Length; i++) copy[s.StartIndex - o + i] = (byte)'*';
            Current.Lines("sending: ", copy);
        }
        public void LogServer(byte[] b, int o, int n)
        {
            if (Current == null) return;
            var copy = new byte[n];
            Buffer.BlockCopy(b, o, copy, 0, n);
            Current.data = Encoding.ASCII.GetString(copy).StartsWith("354");
            Current.Lines("Response: ", copy);
        }
        void Lines(string prefix, byte[] b)
        {
            foreach (var l in Encoding.UTF8.GetString(b).Split(new[] { "\r\n" }, StringSplitOptions.RemoveEmptyEntries)) Line(prefix + l);
        }
        public override string ToString() => sb.ToString();
        public void Dispose() { }
    }

    public partial class MailMan
    {
        readonly Log protocol = new Log();
        SmtpClient smtp;
        string smtpKey;
        Pop3Client pop;

        public string SmtpHost { get; set; } = "";
        public int SmtpPort { get; set; } = 25;
        public string SmtpUsername { get; set; } = "";
        public string SmtpPassword { get; set; } = "";
        public bool SmtpSsl { get; set; }
        public bool StartTLS { get; set; }
        public int ConnectTimeout { get; set; } = 30;    // seconds
        public string MailHost { get; set; } = "";
        public int MailPort { get; set; } = 110;
        public string PopUsername { get; set; } = "";
        public string PopPassword { get; set; } = "";
        public bool PopSsl { get; set; }
        public string LastErrorText { get; private set; } = "";

        public bool UnlockComponent(string unlockCode) => true;

        // Runs one call, keeps its log in LastErrorText and turns an exception into False.
        bool Run(string method, Func<Log, bool> body)
        {
            var log = new Log();
            bool ok;
            protocol.Current = log;
            try { ok = body(log); }
            catch (Exception ex) { log.Line("Failed: " + ex.Message); ok = false; }
            protocol.Current = null;
            LastErrorText = "ChilkatLog:\r\n  " + method + ":\r\n" + log + (ok ? "    Success.\r\n" : "    Failed.\r\n");
            return ok;
        }

        int TimeoutMs => ConnectTimeout > 0 ? ConnectTimeout * 1000 : 30000;

        // Connects and logs in, or reuses the open connection when the settings are unchanged.
        void SmtpConnect(Log log)
        {
            var key = string.Join("|", SmtpHost, SmtpPort, SmtpUsername, SmtpPassword, SmtpSsl, StartTLS);
            if (smtp != null && smtp.IsConnected && smtpKey == key)
            {
                try { smtp.NoOp(); return; } catch (Exception) { }
            }
            CloseSmtpConnection();
            smtp = new SmtpClient(protocol) { Timeout = TimeoutMs };
            smtp.ServerCertificateValidationCallback = (s, c, h, e) => true;   // certificates are not checked
            var options = SmtpSsl ? SecureSocketOptions.SslOnConnect : StartTLS ? SecureSocketOptions.StartTls : SecureSocketOptions.None;
            smtp.Connect(SmtpHost, SmtpPort, options);
            log.Line("CONNECTED to " + SmtpHost + ":" + SmtpPort);
            if (!string.IsNullOrEmpty(SmtpUsername) && smtp.Capabilities.HasFlag(SmtpCapabilities.Authentication))
                smtp.Authenticate(SmtpUsername, SmtpPassword ?? "");
            smtpKey = key;
        }

        public bool VerifySmtpLogin() => Run("VerifySmtpLogin", l => { SmtpConnect(l); return true; });

        public bool OpenSmtpConnection() => Run("OpenSmtpConnection", l => { SmtpConnect(l); return true; });

        public bool CloseSmtpConnection()
        {
            try { if (smtp != null && smtp.IsConnected) smtp.Disconnect(true); } catch (Exception) { }
            smtp?.Dispose();
            smtp = null;
            return true;
        }

        public bool SendEmail(Email email) => Run("SendEmail", l =>
        {
            SmtpConnect(l);
            var msg = email.ToMime();
            smtp.Send(msg, MailboxAddress.Parse(email.EnvelopeFrom), msg.To.Mailboxes);
            return true;
        });

        // Writes the message as an .eml file into the SMTPQ queue folder that the installer names in HKLM.
        public bool SendQ(Email email) => Run("SendQ", l =>
        {
            string dir;
            using (var k = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Chilkat Software, Inc.\SMTPQ"))
                dir = k?.GetValue("QueueDir") as string;
            if (string.IsNullOrEmpty(dir)) throw new InvalidOperationException(@"No QueueDir under HKLM\SOFTWARE\Chilkat Software, Inc.\SMTPQ");
            dir = Email.LocalPath(dir);
            Directory.CreateDirectory(dir);
            var file = Path.Combine(dir, DateTime.Now.ToString("yyyyMMddHHmmssfff") + "_" + Guid.NewGuid().ToString("N") + ".eml");
            email.ToMime().WriteTo(file + ".tmp");
            File.Move(file + ".tmp", file);
            l.Line("queued " + file);
            return true;
        });

        // Connects and logs in to the POP3 server, or returns the session already open.
        Pop3Client Pop3Connect(Log log)
        {
            if (pop != null && pop.IsConnected && pop.IsAuthenticated) return pop;
            Pop3EndSession();
            pop = new Pop3Client(protocol) { Timeout = TimeoutMs };
            pop.ServerCertificateValidationCallback = (s, c, h, e) => true;
            pop.Connect(MailHost, MailPort, PopSsl ? SecureSocketOptions.SslOnConnect : SecureSocketOptions.None);
            log.Line("CONNECTED to " + MailHost + ":" + MailPort);
            pop.Authenticate(PopUsername ?? "", PopPassword ?? "");
            log.Line("POP3 login success");
            return pop;
        }

        public bool VerifyPopLogin() => Run("VerifyPopLogin", l => { Pop3Connect(l); return true; });

        public bool Pop3EndSession()
        {
            try { if (pop != null && pop.IsConnected) pop.Disconnect(true); } catch (Exception) { }
            pop?.Dispose();
            pop = null;
            popUids = null;
            return true;
        }

        // The mail server of an address or domain: the MX record with the lowest preference, or null.
        public string MxLookup(string emailAddress)
        {
            string host = null;
            Run("MxLookup", l =>
            {
                var domain = emailAddress.Substring(emailAddress.LastIndexOf('@') + 1);
                var mx = new DnsClient.LookupClient().Query(domain, DnsClient.QueryType.MX).Answers.MxRecords().OrderBy(r => r.Preference).FirstOrDefault();
                host = mx?.Exchange.Value.TrimEnd('.');
                l.Line(domain + " MX: " + (host ?? "none"));
                return host != null;
            });
            return host;
        }
    }
}
