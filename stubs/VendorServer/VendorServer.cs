// Stand-in for the vendor's server, which can't be had here. It takes the shop's feedback (留言板) and records it, one
// line per message, in VendorServer.txt next to the program; and it answers what the program shows from it: the version,
// the company site, the sales and support contacts, and the address of the announcement page (an ad service, whose own
// stand-in is the page advert.html next to the program). The site address is the placeholder the VB program uses, and the
// contact numbers are placeholders too.
using System;
using System.IO;
using System.Text;

namespace VendorServer
{
    public static class VendorServer
    {
        public static string RecordFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VendorServer.txt");

        /// <summary>
        /// Records a message for the vendor; false when it has no text.
        /// </summary>
        public static bool LiuYan(string name, string tel, string text)
        {
            if (string.IsNullOrEmpty(text) || text.Trim() == "")
                return false;
            File.AppendAllText(RecordFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "\t" + name + "\t" + tel + "\t"
                + text.Replace("\r", "").Replace("\n", " ") + Environment.NewLine, Encoding.UTF8);
            return true;
        }

        /// <summary>
        /// 版本, 官网, 销售 and 技术 (contact numbers for the QQ links), 公告 (announcement page address).
        /// </summary>
        public static string Get(string key)
        {
            switch (key)
            {
                case "版本": return "V" + typeof(VendorServer).Assembly.GetName().Version;
                case "官网": return "http://www.shopvendor.example";
                case "公告": return new Uri(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "advert.html")).AbsoluteUri;
                case "销售":
                case "技术": return "0";
                default: return "";
            }
        }
    }
}
