/*
 * Splits a string on backslashes and forward slashes and appends each non-empty segment to the
 * combo box's items, keeping existing items.
 */
using System.Windows.Forms;

namespace GetData
{
    public class GetData
    {
        public static void SetData(ComboBox com, string str)
        {
            string backstr = "";
            int index = 0;
            foreach (char ch in str)
            {
                index += 1;
                if (ch != '\\' && ch != '/')
                {
                    backstr += ch.ToString();
                }
                else
                {
                    // Skips empty segments from leading, trailing or repeated separators.
                    if (backstr != "")
                        com.Items.Add(backstr);
                    backstr = "";
                }
                // Adds the last segment, which no separator follows; for "a/b", "b" is added here.
                if (index == str.Length)
                {
                    if (backstr != "")
                        com.Items.Add(backstr);
                    backstr = "";
                }
            }
        }


    }
}
