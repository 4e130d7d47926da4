// Stand-in for the program's Excel export (MyExcel): Excel, the host program it drives, is not here. It asks the user
// for a file and writes the grid there as a sheet Excel opens: CSV text in UTF-8 with a byte-order mark.
using System.Collections.Generic;
using System.IO;
using System.Text;
using System.Windows.Forms;

public class MyExcel
{
    /// <summary>
    /// Exports the grid's visible columns (header and shown values) to a file the user picks.
    /// </summary>
    public static void OutExcel(DataGridView NxDgv)
    {
        SetExcel(NxDgv);
    }

    /// <summary>
    /// Exports the grid's visible columns (header and shown values) to a file the user picks.
    /// </summary>
    public static void SetExcel(DataGridView NxDgv)
    {
        using (SaveFileDialog NxSave = new SaveFileDialog())
        {
            NxSave.Filter = "Excel 可打开的 CSV 文件 (*.csv)|*.csv";
            NxSave.FileName = NxDgv.Name + ".csv";
            if (NxSave.ShowDialog() != DialogResult.OK) return;
            List<DataGridViewColumn> NxCols = new List<DataGridViewColumn>();
            foreach (DataGridViewColumn c in NxDgv.Columns)
                if (c.Visible) NxCols.Add(c);
            NxCols.Sort(delegate (DataGridViewColumn a, DataGridViewColumn b) { return a.DisplayIndex.CompareTo(b.DisplayIndex); });
            StringBuilder NxSb = new StringBuilder();
            for (int i = 0; i < NxCols.Count; i++)
                NxSb.Append(i == 0 ? "" : ",").Append(Cell(NxCols[i].HeaderText));
            NxSb.AppendLine();
            foreach (DataGridViewRow r in NxDgv.Rows)
            {
                if (r.IsNewRow) continue;
                for (int i = 0; i < NxCols.Count; i++)
                    NxSb.Append(i == 0 ? "" : ",").Append(Cell(r.Cells[NxCols[i].Index].FormattedValue));
                NxSb.AppendLine();
            }
            File.WriteAllText(NxSave.FileName, NxSb.ToString(), new UTF8Encoding(true));
            MessageBox.Show("导出完成：" + NxSave.FileName, "提示");
        }
    }

    private static string Cell(object v)
    {
        string s = v == null ? "" : v.ToString();
        return "\"" + s.Replace("\"", "\"\"") + "\"";
    }
}
