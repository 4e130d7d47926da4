/*
 * Entry point: it enables visual styles, sets GDI text rendering before any window exists, and
 * runs the message loop with Load as its main form.
 */
using System;
using System.Windows.Forms;

namespace shopmanager
{
    static class Program
    {
        /// <summary>
        /// 启动窗体为登录窗体 Load；登录后它隐藏，主窗体 Form1 退出时（消息 9999）结束程序。
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new Load());
        }
    }
}
