// Stand-in for the SMS gateway (短信平台) that 促销短信 sends through: a server that can't be had here. It accepts a
// message for a phone number and records it, one line per message (time, number, text), in SmsGateway.txt next to the
// program. Replies that the gateway has received for the shop are read from SmsInbox.txt beside it.
using System;
using System.IO;
using System.Text;

namespace SmsGateway
{
    public static class SmsGateway
    {
        public static string RecordFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SmsGateway.txt");
        public static string InboxFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SmsInbox.txt");

        /// <summary>
        /// Accepts the message for the number and records it; false when the number or the text is empty.
        /// </summary>
        public static bool Send(string tel, string text)
        {
            if (string.IsNullOrEmpty(tel) || tel.Trim() == "" || string.IsNullOrEmpty(text))
                return false;
            File.AppendAllText(RecordFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "\t" + tel.Trim() + "\t"
                + text.Replace("\r", "").Replace("\n", " ") + Environment.NewLine, Encoding.UTF8);
            return true;
        }

        /// <summary>
        /// The received messages not yet fetched ("" when none); fetching empties the inbox.
        /// </summary>
        public static string Receive()
        {
            if (!File.Exists(InboxFile))
                return "";
            string text = File.ReadAllText(InboxFile, Encoding.UTF8).Trim();
            File.Delete(InboxFile);
            return text;
        }
    }
}
