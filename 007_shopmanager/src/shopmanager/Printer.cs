/*
 * Prints a DataGridView as a ruled table. Visible columns appear in display order, with widths
 * scaled to the page's margin width. Each page repeats the header row, then continues the grid
 * rows from where the previous page stopped. NxRow is the shared cursor between PrintPage calls:
 * BeginPrint resets it for real printing, and NxPreview resets it itself. NxPreview drives the
 * same PrintPage handler into A4-sized bitmaps when no printer is installed.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Windows.Forms;

namespace print
{
    /// <summary>
    /// 打印表格：可见的列按显示顺序排成表，列宽按表格中的比例铺满纸宽，一页放不下就分页。
    /// 有打印机时先选打印机再打印；没有打印机时打开打印预览。
    /// </summary>
    public class Printer
    {
        private DataGridView NxDgv;
        /// <summary>
        /// Index of the next grid row to print; it persists across pages of one job.
        /// </summary>
        private int NxRow;

        public void StartPrint(DataGridView NxDgv)
        {
            this.NxDgv = NxDgv;
            if (PrinterSettings.InstalledPrinters.Count == 0)
            {
                NxPreview();
                return;
            }
            PrintDocument NxDoc = new PrintDocument();
            NxDoc.DocumentName = NxDgv.Name;
            // BeginPrint fires at the start of each Print call, so every job starts from the first
            // row.
            NxDoc.BeginPrint += delegate { NxRow = 0; };
            NxDoc.PrintPage += NxDoc_PrintPage;
            using (PrintDialog NxDialog = new PrintDialog())
            {
                NxDialog.Document = NxDoc;
                NxDialog.UseEXDialog = true;
                if (NxDialog.ShowDialog() == DialogResult.OK) NxDoc.Print();
            }
        }

        /// <summary>
        /// 打印预览：各页按 A4 纸（百分之一英寸，四边各留一英寸）画成图片，在窗口中上下排列
        /// </summary>
        private void NxPreview()
        {
            using (Form NxForm = new Form())
            {
                NxForm.Text = "打印预览";
                NxForm.Size = new Size(900, 700);
                NxForm.StartPosition = FormStartPosition.CenterScreen;
                NxForm.AutoScroll = true;
                NxForm.BackColor = SystemColors.AppWorkspace;
                NxRow = 0;
                PrintPageEventArgs e;
                int y = 10;
                do
                {
                    // 827x1169 is A4 (8.27 x 11.69 in) at 100 units per inch. The margin rectangle
                    // leaves one inch on each side: 100..727 across and 100..1069 down.
                    Bitmap NxPage = new Bitmap(827, 1169);
                    using (Graphics g = Graphics.FromImage(NxPage))
                    {
                        g.Clear(Color.White);
                        e = new PrintPageEventArgs(g, new Rectangle(100, 100, 627, 969), new Rectangle(0, 0, 827, 1169), null);
                        // The handler sets e.HasMorePages, which decides whether the loop renders
                        // another page bitmap.
                        NxDoc_PrintPage(this, e);
                    }
                    PictureBox NxBox = new PictureBox();
                    NxBox.Image = NxPage;
                    NxBox.Size = NxPage.Size;
                    NxBox.Location = new Point(10, y);
                    NxForm.Controls.Add(NxBox);
                    y += NxPage.Height + 10;
                } while (e.HasMorePages);
                NxForm.ShowDialog();
            }
        }

        private void NxDoc_PrintPage(object sender, PrintPageEventArgs e)
        {
            List<DataGridViewColumn> NxCols = new List<DataGridViewColumn>();
            int NxWidth = 0;
            // The summed width of the visible columns is the denominator for scaling each column
            // to the page.
            foreach (DataGridViewColumn c in NxDgv.Columns)
            {
                if (!c.Visible) continue;
                NxCols.Add(c);
                NxWidth += c.Width;
            }
            // Sorting by DisplayIndex prints the columns in on-screen order, even after the user
            // reorders them.
            NxCols.Sort(delegate (DataGridViewColumn a, DataGridViewColumn b) { return a.DisplayIndex.CompareTo(b.DisplayIndex); });
            Rectangle NxM = e.MarginBounds;
            Font NxFont = NxDgv.Font;
            // Row height is the font height plus 8 px of padding; the header row uses the same
            // height.
            int NxH = NxFont.Height + 8, y = NxM.Top;
            using (Font NxBold = new Font(NxFont, FontStyle.Bold))
                NxLine(e.Graphics, NxCols, NxWidth, NxM, y, NxH, NxBold, delegate (DataGridViewColumn c) { return c.HeaderText; });
            y += NxH;
            // Rows are added while a whole row still fits above the bottom margin. With a 969-unit
            // margin and a font height of 12, NxH is 20, the header ends at y = 120, and 47 data
            // rows fit (y = 120..1040).
            while (NxRow < NxDgv.Rows.Count && y + NxH <= NxM.Bottom)
            {
                DataGridViewRow NxR = NxDgv.Rows[NxRow++];
                // The new-row placeholder still advances NxRow, so it is consumed without being
                // printed.
                if (NxR.IsNewRow) continue;
                NxLine(e.Graphics, NxCols, NxWidth, NxM, y, NxH, NxFont, delegate (DataGridViewColumn c)
                {
                    // FormattedValue gives the text as the grid displays it; a null value prints
                    // as an empty cell.
                    object v = NxR.Cells[c.Index].FormattedValue;
                    return v == null ? "" : v.ToString();
                });
                y += NxH;
            }
            // Another page is requested only while unprinted rows remain.
            e.HasMorePages = NxRow < NxDgv.Rows.Count;
        }

        private static void NxLine(Graphics g, List<DataGridViewColumn> NxCols, int NxWidth, Rectangle NxM, int y, int NxH, Font NxFont, Func<DataGridViewColumn, string> NxText)
        {
            int x = NxM.Left;
            using (StringFormat NxFormat = new StringFormat(StringFormatFlags.NoWrap))
            {
                NxFormat.LineAlignment = StringAlignment.Center;
                NxFormat.Trimming = StringTrimming.EllipsisCharacter;
                foreach (DataGridViewColumn c in NxCols)
                {
                    // Each column gets its share of the margin width. With a 627 margin and
                    // columns of 100 and 200, the widths are 209 and 418; integer division can
                    // leave a few units unused at the right.
                    int w = NxM.Width * c.Width / NxWidth;
                    g.DrawRectangle(Pens.Black, x, y, w, NxH);
                    // Text is inset 2 px on each side, kept on one line, centred vertically and
                    // cut with an ellipsis when too long.
                    g.DrawString(NxText(c), NxFont, Brushes.Black, new RectangleF(x + 2, y, w - 4, NxH), NxFormat);
                    x += w;
                }
            }
        }
    }
}
