// Stand-in for Aspose.Email (Mail.MailMessage, Outlook.MapiMessage): the members 020 (StandardUtil's e-mail
// message file and address check) calls. Addresses are parsed by System.Net.Mail; a message saved to a file is
// written as a MIME (RFC 822) message marked as a draft (X-Unsent: 1), which mail programs open for sending.
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Net.Mail;
using System.Text;

namespace Aspose.Email.Mail
{
    public class MailAddressCollection : Collection<MailAddress>
    {
        /// <summary>Adds one address or several separated by commas; an invalid one throws FormatException.</summary>
        public void Add(string addresses)
        {
            foreach (var a in addresses.Split(','))
                if (a.Trim().Length > 0) Add(new MailAddress(a.Trim()));
        }

        public override string ToString() => string.Join(", ", this);
    }

    public class MailMessage
    {
        public MailAddressCollection To { get; } = new MailAddressCollection();
        public MailAddressCollection CC { get; } = new MailAddressCollection();
        public string Subject { get; set; }
        public string TextBody { get; set; }
        public string HtmlBody { get; set; }
        public bool IsBodyHtml { get; set; }
    }
}

namespace Aspose.Email.Outlook
{
    [Flags]
    public enum MapiMessageFlags
    {
        MSGFLAG_READ = 0x1,
        MSGFLAG_UNMODIFIED = 0x2,
        MSGFLAG_SUBMIT = 0x4,
        MSGFLAG_UNSENT = 0x8,
    }

    public class MapiMessage
    {
        private readonly Mail.MailMessage message;
        private MapiMessageFlags flags;

        private MapiMessage(Mail.MailMessage message) { this.message = message; }

        public static MapiMessage FromMailMessage(Mail.MailMessage message) => new MapiMessage(message);

        public void SetMessageFlags(MapiMessageFlags flags) { this.flags = flags; }

        public void Save(string path)
        {
            var sb = new StringBuilder();
            if (message.To.Count > 0) sb.Append("To: ").Append(message.To).Append("\r\n");
            if (message.CC.Count > 0) sb.Append("Cc: ").Append(message.CC).Append("\r\n");
            sb.Append("Subject: ").Append(message.Subject ?? string.Empty).Append("\r\n");
            if ((flags & MapiMessageFlags.MSGFLAG_UNSENT) != 0) sb.Append("X-Unsent: 1\r\n");
            sb.Append("MIME-Version: 1.0\r\n");
            sb.Append("Content-Type: ").Append(message.IsBodyHtml ? "text/html" : "text/plain").Append("; charset=utf-8\r\n\r\n");
            sb.Append(message.IsBodyHtml ? message.HtmlBody : message.TextBody);
            File.WriteAllText(path, sb.ToString(), new UTF8Encoding(false));
        }
    }
}
