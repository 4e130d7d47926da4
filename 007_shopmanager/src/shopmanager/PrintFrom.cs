/*
 * Draws skinned, borderless windows. The background image is stretched over the client area, then
 * come a vertical gradient title bar, an optional logo, bold white title text and solid borders in
 * the lower gradient colour. SetMessage must run before painting, because it loads the two static
 * title colours and wires the mouse handlers. Those handlers let a drag in the top 30 pixels move
 * the form and, when enabled, a drag from the bottom-right corner resize it. Print and NxPrint
 * both hand off to NxPaint and return a background pixel colour for the caller to use as
 * BackColor.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace shopmanager
{
    /// <summary>
    /// 皮肤窗体的绘制：无边框窗体的背景图、标题栏渐变、标志、标题文字和边框，返回窗体应使用的背景色
    /// （背景图上给定点的颜色）。SetMessage 让无边框窗体可以拖动标题栏移动。
    /// </summary>
    public class PrintFrom
    {
        /// <summary>
        /// 标题栏渐变的上、下颜色（"R,G,B"，来自皮肤 TitleColor_top / TitleColor_end）
        /// </summary>
        public static string TitleColor_top;
        /// <summary>
        /// Both colours are static, so each SetMessage call replaces them for every form that
        /// paints after it.
        /// </summary>
        public static string TitleColor_end;

        const int NxTitleHeight = 30;
        private Form NxForm;
        private bool NxSize;
        /// <summary>
        /// The client point where the left button went down; it decides whether a later drag
        /// resizes or moves the form.
        /// </summary>
        private Point NxDown;

        /// <summary>
        /// 设置子窗体：从皮肤读取标题颜色，按住标题栏可以拖动窗体；NxSize 为 true 时按住右下角可以改变大小
        /// </summary>
        public void SetMessage(Form NxForm, bool NxSize, string NxSkinFile)
        {
            this.NxForm = NxForm;
            this.NxSize = NxSize;
            TitleColor_top = NxGetResources.NxGetResources.NxGetVale(NxSkinFile, "TitleColor_top");
            TitleColor_end = NxGetResources.NxGetResources.NxGetVale(NxSkinFile, "TitleColor_end");
            // The press point is stored because MouseMove only reports the current position, and
            // both drag modes are measured against it.
            NxForm.MouseDown += delegate (object sender, MouseEventArgs e) { NxDown = e.Location; };
            NxForm.MouseMove += NxForm_MouseMove;
        }

        private void NxForm_MouseMove(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Left) return;
            // Resizing wins when the press was within 12 px of both the right and bottom edges.
            // For a 440x277 client area, a press at (430, 270) resizes.
            if (NxSize && NxDown.X > NxForm.ClientSize.Width - 12 && NxDown.Y > NxForm.ClientSize.Height - 12)
            {
                // The new size follows the pointer plus 6 px and is clamped to at least 100 wide
                // and 50 tall (title height 30 + 20).
                NxForm.Size = new Size(Math.Max(e.X + 6, 100), Math.Max(e.Y + 6, NxTitleHeight + 20));
            }
            else if (NxDown.Y < NxTitleHeight)
            {
                // The pointer's offset from the press point moves the form. Pressed at (50, 10)
                // and now at (60, 15), the form shifts 10 right and 5 down, which keeps the grab
                // point under the cursor.
                NxForm.Location = new Point(NxForm.Left + e.X - NxDown.X, NxForm.Top + e.Y - NxDown.Y);
            }
        }

        /// <summary>
        /// 绘制子窗体，返回背景图上 NxPoint 处的颜色
        /// </summary>
        public Color Print(object sender, Graphics g, Bitmap NxBg, BorderStype NxBorder, Point NxPoint, Image NxLogo, string NxTitle, string NxSub)
        {
            // Child forms join title and subtitle directly and draw the text at a fixed y of 8.
            NxPaint((Form)sender, g, NxBg, NxBorder.Top, NxBorder.Down, NxBorder.Left, NxBorder.Right, NxLogo, NxTitle + NxSub, 8);
            // GetPixel throws ArgumentOutOfRangeException when NxPoint lies outside the background
            // bitmap.
            return NxBg.GetPixel(NxPoint.X, NxPoint.Y);
        }

        /// <summary>
        /// 绘制主窗体，标题文字（软件名和标题）在 NxTop 处，返回背景图上 NxPoint 处的颜色
        /// </summary>
        public Color NxPrint(Form NxF, Graphics g, int NxTop, Bitmap NxBg, NxMainBorderStype NxBorder, Point NxPoint, Image NxLogo, string NxSoftware, string NxTitle)
        {
            NxPaint(NxF, g, NxBg, NxBorder.Top, NxBorder.Down, NxBorder.Left, NxBorder.Right, NxLogo, NxSoftware + "  " + NxTitle, NxTop);
            return NxBg.GetPixel(NxPoint.X, NxPoint.Y);
        }

        private static void NxPaint(Form NxF, Graphics g, Bitmap NxBg, int NxT, int NxD, int NxL, int NxR, Image NxLogo, string NxText, int NxTextTop)
        {
            Rectangle NxRect = NxF.ClientRectangle;
            // A minimized or zero-sized client area is skipped; a zero-width gradient rectangle
            // would make the LinearGradientBrush constructor throw.
            if (NxRect.Width <= 0 || NxRect.Height <= 0) return;
            g.DrawImage(NxBg, NxRect);
            Color NxTopColor = LoadQX.LoadQX.NxGetColor(TitleColor_top), NxEndColor = LoadQX.LoadQX.NxGetColor(TitleColor_end);
            Rectangle NxTitle = new Rectangle(0, 0, NxRect.Width, NxTitleHeight);
            using (LinearGradientBrush b = new LinearGradientBrush(NxTitle, NxTopColor, NxEndColor, LinearGradientMode.Vertical))
                g.FillRectangle(b, NxTitle);
            // Text starts 6 px inside the left border and moves 26 px further when a logo is
            // drawn. With NxL = 2, the logo sits at x = 8 and the text at x = 34.
            int x = NxL + 6;
            if (NxLogo != null)
            {
                // The 20 px logo is centred vertically in the 30 px title bar: (30 - 20) / 2 = 5.
                g.DrawImage(NxLogo, new Rectangle(x, (NxTitleHeight - 20) / 2, 20, 20));
                x += 26;
            }
            using (Font f = new Font(NxF.Font, FontStyle.Bold))
                TextRenderer.DrawText(g, NxText, f, new Point(x, NxTextTop), Color.White);
            // Borders are painted last so they cover the edges of the image, gradient and text; a
            // side with width 0 draws nothing.
            using (Brush b = new SolidBrush(NxEndColor))
            {
                g.FillRectangle(b, 0, 0, NxRect.Width, NxT);
                g.FillRectangle(b, 0, NxRect.Height - NxD, NxRect.Width, NxD);
                g.FillRectangle(b, 0, 0, NxL, NxRect.Height);
                g.FillRectangle(b, NxRect.Width - NxR, 0, NxR, NxRect.Height);
            }
        }
    }
}
