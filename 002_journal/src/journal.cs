/*
 * Appends a line holding the current time, admin name and content to a UTF-8 file in the log
 * folder, one file per day. A shared flag makes calls skip writing while another write is
 * underway.
 */
using System;
using System.Text;
using System.IO;

namespace journal
{

    public static class journal
    {
        /// <summary>
        /// Cleared during a write, so calls arriving then return without logging.
        /// </summary>
        public static bool bo = true;

        public static void _journal(string Content, string Admin)
        {
            try
            {
                if (bo)
                {
                    bo = false;

                    if (!Directory.Exists("log"))
                        Directory.CreateDirectory("log");

                    // Append mode keeps each day's earlier entries.
                    using (StreamWriter sw = new StreamWriter("log//" + DateTime.Now.ToString("yyyyMMdd") + ".log", true, Encoding.UTF8))
                    {
                        Content = "DateTime：" + DateTime.Now.ToString() + "   Admin：" + Admin + "   Content：" + Content;
                        sw.WriteLine(Content);
                        sw.Flush();
                        sw.Close();
                        sw.Dispose();
                    }

                    bo = true;
                }
            }
            catch
            {
                // Resets the flag after a failure so later calls can still write.
                bo = true;
            }
        }

    }

}
