// Stand-in for fenledorUpdate.exe, the vendor's updater that the main window starts (imageButton68) with its window
// handle as the argument. The real one fetches a newer version from the vendor's server, which can't be had here; this one
// finds no update, notes the run in fenledorUpdate.log next to itself and ends.
using System;
using System.IO;

namespace fenledorUpdate
{
    static class Program
    {
        static void Main(string[] args)
        {
            string text = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") + "\t主窗口 " + string.Join(" ", args) + "\t当前已是最新版本";
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fenledorUpdate.log"), text + Environment.NewLine);
            Console.WriteLine(text);
        }
    }
}
