/*
 * Looks up one key in a skin file. Each file's lines are cached by full path in a static
 * dictionary under a lock, so each path is read from disk only once. Lines are scanned in order,
 * and the first non-comment line whose trimmed left side equals the key wins. Plain values come
 * back as strings and image values as a new Bitmap, so callers of the dynamic result must know
 * which kind a key holds.
 */
using System;
using System.Drawing;
using System.IO;
using System.Text;

namespace NxGetResources
{
    /// <summary>
    /// 读取皮肤文件。皮肤文件是 UTF-8 文本，每行 键=值，# 开头为注释；
    /// 值为 "image 宽 高 [R,G,B]" 时返回该大小的空白图片（给出颜色时用它填充），否则返回文字。
    /// 文件名不带路径时在程序所在目录中查找。
    /// </summary>
    public class NxGetResources
    {
        // 每个皮肤文件只读一次：悬停、按下等事件每次都要取图
        static readonly System.Collections.Generic.Dictionary<string, string[]> NxFiles = new System.Collections.Generic.Dictionary<string, string[]>();

        public static dynamic NxGetVale(string NxFileName, string NxKey)
        {
            // Path.Combine returns NxFileName unchanged when it is already rooted, so an absolute
            // path bypasses the program directory.
            string NxPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, NxFileName);
            string[] NxLines;
            lock (NxFiles)
            {
                if (!NxFiles.TryGetValue(NxPath, out NxLines))
                {
                    // The file is read inside the lock, so two threads asking for the same
                    // uncached file don't both read it. A read that throws leaves nothing cached.
                    NxLines = File.ReadAllLines(NxPath, Encoding.UTF8);
                    NxFiles[NxPath] = NxLines;
                }
            }
            foreach (string NxLine in NxLines)
            {
                int i = NxLine.IndexOf('=');
                // The key must match exactly, case included, after trimming. A value that contains
                // '=' still splits at the line's first '='.
                if (NxLine.StartsWith("#") || i < 0 || NxLine.Remove(i).Trim() != NxKey) continue;
                string NxVale = NxLine.Substring(i + 1).Trim();
                if (!NxVale.StartsWith("image ")) return NxVale;
                string[] NxSize = NxVale.Split(new char[] { ' ' }, StringSplitOptions.RemoveEmptyEntries);
                // For example, "image 16 16 x" splits into four parts and gives a 16x16 bitmap
                // filled with the colour LoadQX.NxGetColor makes of "x". Without a fourth part the
                // new bitmap is left blank.
                Bitmap NxBmp = new Bitmap(Convert.ToInt32(NxSize[1]), Convert.ToInt32(NxSize[2]));
                if (NxSize.Length > 3)
                {
                    using (Graphics g = Graphics.FromImage(NxBmp))
                        g.Clear(LoadQX.LoadQX.NxGetColor(NxSize[3]));
                }
                return NxBmp;
            }
            throw new System.Collections.Generic.KeyNotFoundException("皮肤文件 " + NxFileName + " 中没有 " + NxKey);
        }
    }
}
